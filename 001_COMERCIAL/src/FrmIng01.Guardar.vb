' Saves the product structure being edited, then rebuilds the screen from the database.
' tstGuardar_Click first writes the header row (padre '0'): it inserts it with a fresh identifier
' when chkEstructuraExistente is checked, and otherwise updates the row whose codigo is in
' txtCodigo. It then writes each grid row as a child whose padre is that identifier. The
' intGravado cell chooses insert or update per row and is set to "1" after an insert, so saving
' again updates rather than duplicates. tstEliminar_Click runs eliminar's single-row path and
' resets the tree to the product root.
Imports System.Data.SqlClient
Imports System.Threading
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports AdvancedDataGridView
Imports System.Runtime.InteropServices

Namespace COMERCIAL
Partial Public Class FrmIng01
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A level of "0" or empty, or a missing mould name, stops the save before anything is written.
    ''' </summary>
    Private Sub tstGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstGuardar.Click
        Try
            Dim Identificador As String
            Dim Gravado As Integer
            ICLSLlenaControl.Mensaje(Mensajes, picMsj, "Espere un momento... Proceso activo")
            If txtNivelOptimo.Text = "0" Or txtNivelOptimo.Text = "" Or txtNombreM.Text = "" Then
                ICLSLlenaControl.Mensaje(Mensajes, picMsj, "No se puede guardar por falta de datos")
                Me.TxtCodigoMP.Focus()
                Exit Sub
            End If

            ' For a new structure, the product-mould key must not already exist, and the product
            ' may not already have a structure with this level and process.
            If Me.chkEstructuraExistente.Checked = True Then
                Dim clave As String = Trim(txtIdProd.Text) & Trim(txtIdMolde.Text)
                Dim existe As Integer = ICLSdevuelveDts.DevuelveBand("PRODUCTO", "ESTRUC_PRODUCTO", " WHERE producto ='" & clave & "'")
                If existe = 1 Then
                    ICLSLlenaControl.Mensaje(Mensajes, picMsj, "El producto con esta operación ya existe no se puede dar de alta")
                    Exit Sub
                End If
                Dim IdProceso As String = Trim(cboProcesos.SelectedValue)
                ' Valor returns the "NULL" default when no row matches, so any other result means
                ' a duplicate.
                Dim N_OPTIMO As String = ConsultaParametros.Valor("SELECT idprodu01 FROM ESTRUC_PRODUCTO WHERE IDPRODU01 =" & txtIdProd.Text.Trim & " AND N_OPTIMO=?" & _
                                                                " AND proceso=?", "NULL", CDbl(txtNivelOptimo.Text.Trim), IdProceso)
                If N_OPTIMO <> "NULL" Then
                    ICLSLlenaControl.Mensaje(Mensajes, picMsj, "El producto, el proceso y nivel optimo ya existe no se puede dar de alta")
                    Exit Sub
                End If
                Dim cod_hijo As String
                ' With two or more grid rows, each row gets a new codigo (with a 10 ms pause
                ' between IdentUnico calls), is marked unsaved and takes the new product-mould
                ' key, so the rows are inserted as children of the new header.
                If grdContDatos.Rows.Count >= 2 Then
                    For i As Integer = 0 To grdContDatos.Rows.Count - 1
                        cod_hijo = ICLSLlenaControl.IdentUnico()
                        Thread.Sleep(10)
                        Me.grdContDatos.Rows(i).Cells("intGravado").Value = "0"
                        Me.grdContDatos.Rows(i).Cells("grdcodigo").Value = cod_hijo
                        Me.grdContDatos.Rows(i).Cells("grdProducto").Value = Trim(txtIdProd.Text) & Trim(txtIdMolde.Text)
                    Next
                Else
                    ' Answering No clears the status message and ends the save; Yes carries on
                    ' with a header that has no children.
                    If MessageBox.Show("El producto no cuenta con elementos asignados, desea guardar la estructura?", "Atención", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button3) = DialogResult.No Then
                        ICLSLlenaControl.Mensaje(Mensajes, picMsj)
                        Me.TxtCodigoMP.Focus()
                        Exit Sub
                    End If
                End If
                ' The header identifier is new for a new structure and comes from txtCodigo for an
                ' existing one; the process and level are staged in ICLSManttoTablas only for the
                ' new-header insert.
                Identificador = ICLSLlenaControl.IdentUnico
                ICLSManttoTablas.estproceso = Trim(Me.cboProcesos.SelectedValue)
                ICLSManttoTablas.estn_optimo = Me.txtNivelOptimo.Text
            Else
                Identificador = Trim(txtCodigo.Text)
            End If
            ' The factor check runs only for grids with fewer than two rows. Their cantidades are
            ' summed and, when txtValidar is not 0, must equal it: one row of 2.5 against
            ' txtValidar 2.5 passes, against 3 it fails.
            If grdContDatos.Rows.Count < 2 Then
                Dim Suma As Double = 0
                Dim a As Integer
                For a = 0 To grdContDatos.Rows.Count - 1
                    ' Prefixing "0" turns an empty cell into "0" and keeps a number's value, so
                    ' ".5" becomes "0.5".
                    ICLSManttoTablas.estcantidad = "0" & Me.grdContDatos.Rows(a).Cells("grdCantidad").Value
                    Suma += Me.grdContDatos.Rows(a).Cells("grdCantidad").Value
                Next
                If Me.txtValidar.Text = 0 Then
                Else
                    If Suma = Me.txtValidar.Text Then
                    Else
                        ICLSLlenaControl.Mensaje(Mensajes, picMsj, "ATENCIÓN... La suma de los factores de la Estructura es diferente al campo de validación")
                        Exit Sub
                    End If
                End If
            End If
            ' Header values are staged as text and converted with CDbl only when the statement is
            ' built, so a non-numeric box raises into the Catch before the header is written.
            ICLSManttoTablas.estlineas = Me.txtLineasP.Text
            ICLSManttoTablas.estrh = Me.txtRH.Text
            ICLSManttoTablas.estunidad = Me.cboUnidadP.SelectedValue
            ICLSManttoTablas.estpeso_u = Me.txtPesoUnitario.Text
            ICLSManttoTablas.estpeso_c = Me.txtPesoColada.Text
            ICLSManttoTablas.estrango = Me.txtRangoD.Text
            ' The raw-material mark (clasifi_presi) as the data source writes it. The structure's own
            ' row is costed with the raw material, as the explosion takes it for a material with a
            ' structure of its own (section 1): its process and mould are the ones FrmCos01's cost takes.
            Dim strMarcaMP As String = If(OdbConnection.sTipoSistema = "AdminPAQ", ".T.", "1")
            ' The new header is stored with padre '0', codigo set to the identifier, producto set
            ' to the product-mould key, cantidad 0 and the not-withdraw RetirarMP mark. The mould
            ' id is looked up again from txtCodigoM just before the insert.
            If Me.chkEstructuraExistente.Checked = True Then
                Dim strValorRetirarMP As String
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    strValorRetirarMP = ".F."
                Else
                    strValorRetirarMP = "0"
                End If
                txtIdMolde.Text = ICLSdevuelveDts.DevuelveValor("id_Molde", "Moldes", " WHERE Codigo_M ='" & txtCodigoM.Text & "'", "S").Trim
                ConsultaParametros.Ejecuta("INSERT INTO Estruc_Producto (padre,codigo,producto,idprodu01,id_molde,nombre,lineas,rh,comp_mt,unidad,cantidad," & _
                                           "proceso,n_optimo,peso_u,peso_c,rango, RetirarMP,FORMULA,clasifi_presi) " & _
                                        "VALUES ('0',?,?," & txtIdProd.Text & "," & txtIdMolde.Text & ",'',?,?,'',?,0,?,?,?,?,?," & strValorRetirarMP & ",'0'," & strMarcaMP & ")", Identificador, Trim(txtIdProd.Text) & Trim(txtIdMolde.Text), _
                                                CDbl(ICLSManttoTablas.estlineas), CDbl(ICLSManttoTablas.estrh), ICLSManttoTablas.estunidad, "" & ICLSManttoTablas.estproceso, _
                                                CDbl(ICLSManttoTablas.estn_optimo), CDbl(ICLSManttoTablas.estpeso_u), CDbl(ICLSManttoTablas.estpeso_c), CDbl(ICLSManttoTablas.estrango))
            Else
                ' Updates the existing header, found by CODIGO, with the on-screen values. The
                ' mould id and raw-material mark are concatenated into the text, and the rest are
                ' passed in the order of the ? marks.
                ConsultaParametros.Ejecuta("UPDATE Estruc_Producto SET N_Optimo=?" & _
                                            ",lineas=?" & _
                                            ",rh=?" & _
                                            ",unidad=?" & _
                                            ",peso_u=?" & _
                                            ",peso_c=?" & _
                                            ",rango=?" & _
                                            ",id_molde=" & txtIdMolde.Text & _
                                            ",clasifi_presi=" & strMarcaMP & _
                                            ",proceso=? WHERE CODIGO=?", CDbl(Me.txtNivelOptimo.Text), CDbl(ICLSManttoTablas.estlineas), CDbl(ICLSManttoTablas.estrh), _
                                            ICLSManttoTablas.estunidad, CDbl(ICLSManttoTablas.estpeso_u), CDbl(ICLSManttoTablas.estpeso_c), CDbl(ICLSManttoTablas.estrango), _
                                            "" & Me.cboProcesos.SelectedValue, Identificador)
            End If
            If grdContDatos.Rows.Count < 1 Then
            Else
                Dim strValorRetirarMP As String
                ' Rows whose fifth cell is Nothing are skipped entirely.
                For i As Integer = 0 To Me.grdContDatos.Rows.Count - 1
                    If Me.grdContDatos.Item(4, i).Value IsNot Nothing Then
                        ICLSManttoTablas.estpadre = Identificador
                        ICLSManttoTablas.estcodigo = Me.grdContDatos.Rows(i).Cells("grdcodigo").Value
                        ICLSManttoTablas.estproducto = Me.grdContDatos.Rows(i).Cells("grdProducto").Value
                        ICLSManttoTablas.estidprodu01 = Me.grdContDatos.Rows(i).Cells("grdidprodu01").Value
                        ICLSManttoTablas.estnombre = Me.grdContDatos.Rows(i).Cells("grdMP").Value
                        ' comp_mt is the ident from tblconceptostk for the row's section (ctipodoc
                        ' 90); it decides both the clasifi_presi mark and the level copy below.
                        ICLSManttoTablas.estcomp_mt = ICLSdevuelveDts.DevuelveValor("ident", "tblconceptostk", "where ctipodoc=90 and clave='" & Me.grdContDatos.Rows(i).Cells("grdSeccion").Value & "'", "I")
                        ICLSManttoTablas.estunidad = Me.grdContDatos.Rows(i).Cells("grdidunidad").Value
                        ICLSManttoTablas.estcantidad = "0" & Me.grdContDatos.Rows(i).Cells("grdCantidad").Value
                        Gravado = Me.grdContDatos.Rows(i).Cells("intGravado").Value
                        ICLSManttoTablas.RetirarMP = Me.grdContDatos.Rows(i).Cells("RetirarMP").Value
                        Dim codigoFormula As String = Me.grdContDatos.Rows(i).Cells(cFormula.Index).Value
                        Dim n_optimo As Integer = "0"

                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            ' RetirarMP is written as true only when the cell text is "True";
                            ' anything else, including Nothing, is written as false, using .T./.F.
                            ' or 1/0 depending on the system type.
                            If ICLSManttoTablas.RetirarMP <> "True" Or ICLSManttoTablas.RetirarMP = Nothing Then
                                strValorRetirarMP = ".F."
                            Else
                                strValorRetirarMP = ".T."
                            End If
                        Else
                            If ICLSManttoTablas.RetirarMP <> "True" Or ICLSManttoTablas.RetirarMP = Nothing Then
                                strValorRetirarMP = "0"
                            Else
                                strValorRetirarMP = "1"
                            End If
                        End If

                        ' A row of a material section, PT (1) or MP (3), is costed as raw material
                        ' (clasifi_presi) by FrmCos01, the rest (services...) as packaging.
                        Dim strClasifiPresi As String = strMarcaMP
                        If Trim(ICLSManttoTablas.estcomp_mt) <> MATERIAL And Trim(ICLSManttoTablas.estcomp_mt) <> MATERIA_PRIMA Then
                            strClasifiPresi = If(OdbConnection.sTipoSistema = "AdminPAQ", ".F.", "0")
                        End If

                        Dim estServicio As String = Nothing
                        ' Only rows whose grdComp_mt is "7" carry the cTipoServ value, which is
                        ' stored in the nombre column; all other rows store an empty name.
                        If Me.grdContDatos.Rows(i).Cells("grdComp_mt").Value = "7" Then
                            estServicio = Me.grdContDatos.Rows(i).Cells("cTipoServ").Value
                        Else
                            estServicio = ""
                        End If
                        ' When chkDuplicaEstruc is checked and comp_mt is below 3 or equal to 4,
                        ' the child takes the n_optimo of its own product's top-level structure;
                        ' otherwise 0 is stored.
                        If chkDuplicaEstruc.Checked = True Then
                            If CDbl(ICLSManttoTablas.estcomp_mt) < 3 Or CDbl(ICLSManttoTablas.estcomp_mt) = 4 Then
                                n_optimo = ICLSdevuelveDts.DevuelveValor("n_optimo", "estruc_producto", "WHERE idprodu01=" & ICLSManttoTablas.estidprodu01 & " and padre='0'", "I").Trim
                            End If
                        End If

                        ' An unsaved row is inserted with the header identifier as padre and then
                        ' marked "1". A saved row only has cantidad, comp_mt, clasifi_presi and
                        ' RetirarMP updated by codigo.
                        If Gravado = "0" Then
                            ICLSManttoTablas.operacion("INSERT INTO Estruc_Producto (padre,codigo,producto,idprodu01,id_molde,nombre,lineas,rh,comp_mt,unidad,cantidad," & _
                                                      "proceso,n_optimo,peso_u,peso_c,rango, RetirarMP,FORMULA,clasifi_presi) " & _
                                           "VALUES ('" & Identificador & "','" & _
                                                       ICLSManttoTablas.estcodigo & "','" & _
                                                       ICLSManttoTablas.estproducto & "'," & _
                                                       ICLSManttoTablas.estidprodu01 & ",0,'" & _
                                                       estServicio & "',0,0,'" & _
                                                       ICLSManttoTablas.estcomp_mt & "'," & _
                                                       CStr(ICLSManttoTablas.estunidad) & "," & _
                                                       CStr(ICLSManttoTablas.estcantidad) & ",''," & _
                                                       n_optimo & ",0,0,0," & _
                                                       strValorRetirarMP & ",'" & codigoFormula & "'," & strClasifiPresi & ")")
                            Me.grdContDatos.Rows(i).Cells("intGravado").Value = "1"
                        Else
                            ICLSManttoTablas.operacion("UPDATE Estruc_Producto SET CANTIDAD=" & _
                                                        CStr(ICLSManttoTablas.estcantidad) & ",comp_mt='" & _
                                                        ICLSManttoTablas.estcomp_mt & "',clasifi_presi=" & strClasifiPresi & " WHERE CODIGO='" & ICLSManttoTablas.estcodigo & "'")
                            ICLSManttoTablas.operacion("UPDATE Estruc_Producto SET RetirarMP=" & _
                                                        strValorRetirarMP & " WHERE CODIGO='" & ICLSManttoTablas.estcodigo & "'")
                        End If
                    End If
                Next
            End If
            ' Both checkboxes are reset, so the next save from this screen updates instead of
            ' inserting a new header.
            Me.chkDuplicaEstruc.Checked = False
            ICLSLlenaControl.llenalisbox(lstEstructuras, "ml.codigo_m, ep.producto, EP.N_OPTIMO, ML.PROCESO, ML.ID_MOLDE, ML.NOMBRE", "moldes ml left join estruc_producto ep on ml.id_molde = ep.id_molde", "where ep.idprodu01=" & Me.txtIdProd.Text & " order by ml.codigo_m ASC")

            ICLSLlenaControl.Mensaje(Mensajes, picMsj, "Proceso Terminado... Puede continuar")
            Me.chkEstructuraExistente.Checked = False

            ' The list was just reloaded, and its selected item is read one column at a time by
            ' switching ValueMember. The order matters: the code is read under the current
            ' ValueMember, then ID_MOLDE, NOMBRE and PROCESO, and CODIGO_M is restored before
            ' DevuelveEstructura reloads the grid.
            txtCodigoM.Text = Trim(lstEstructuras.SelectedValue)
            lstEstructuras.ValueMember = "ID_MOLDE"
            txtIdMolde.Text = Trim(lstEstructuras.SelectedValue)
            lstEstructuras.ValueMember = "NOMBRE"
            txtNombreM.Text = Trim(lstEstructuras.SelectedValue)
            lstEstructuras.ValueMember = "PROCESO"
            cboProcesos.SelectedValue = Trim(lstEstructuras.SelectedValue)

            ' The tree is rebuilt from the product root before the structure is reloaded into it.
            TreeGridView1.Nodes.Clear()
            AgregarNodo(0, txtCodigoP.Text, txtNombreP.Text)

            lstEstructuras.ValueMember = "CODIGO_M"
            DevuelveEstructura()

            ' Agrega y borra registros del grid
            preparaModificaEstructura()
            ' A blank row with formula "0" is appended for the next entry.
            grdContDatos.Rows.Add()
            grdContDatos.Item(cFormula.Index, grdContDatos.RowCount - 1).Value = "0"

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Unchecking chkBEstruc first makes eliminar take the single-row path, so this button removes
    ''' only the selected row; the tree is then reset to the product root.
    ''' </summary>
    Private Sub tstEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstEliminar.Click
        chkBEstruc.Checked = False
        eliminar()
        TreeGridView1.Nodes.Clear()
        AgregarNodo(0, txtCodigoP.Text, txtNombreP.Text)
    End Sub

End Class
End Namespace
