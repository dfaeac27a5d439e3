Imports System.Data.SqlClient


Namespace COMERCIAL
Partial Public Class FrmIng01
    Inherits System.Windows.Forms.Form

    Private Sub AgregarElemento()
        Try
            ' All eight product fields must be filled before any structure line is added, and an
            ' optimum level of "0" counts as missing.
            If Me.txtCodigoP.Text = "" Or Me.txtCodigoM.Text = "" Or Me.txtNivelOptimo.Text = "" Or Me.txtRH.Text = "" Or _
                 Me.txtLineasP.Text = "" Or Me.txtPesoUnitario.Text = "" Or Me.txtPesoColada.Text = "" Or Me.txtRangoD.Text = "" Or Me.txtNivelOptimo.Text = "0" Then
                ICLSLlenaControl.Mensaje(Me.Mensajes, Me.picMsj, "Faltan campos en el apartado del Producto...", 2)
                Me.cboProcesos.Focus()
            Else
                ICLSLlenaControl.Mensaje(Me.Mensajes, Me.picMsj, "", 0)
                If Me.TxtCodigoMP.Text = "" Or Me.TxtCantidad.Text = "" Then
                    ICLSLlenaControl.Mensaje(Me.Mensajes, Me.picMsj, "Faltan datos en el apartado de Estructura...", 2)
                Else
                    ICLSLlenaControl.Mensaje(Me.Mensajes, Me.picMsj, "", 0)
                    ' RowCount is read before Rows.Add, and every cell write below goes through
                    ' this index.
                    Dim ICont As Integer = grdContDatos.RowCount
                    ' Each added line gets its own identifier from IdentUnico, stored in
                    ' grdcodigo.
                    Dim ISiguiente = ICLSLlenaControl.IdentUnico()

                    'validacion para que no inserte en la estructura un producto con el mismo codigo del que plantea la estructura
                    '1 agarramos el parametro del que nos define si es que se pueden duplicar la misma MP/Prod en una estructura de produccion

                    Dim sValidaDuplicados As String = ICLSdevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "WHERE ctipodoc=102 AND ident=39", "S")

                    ' Both checks run only inside this condition; when it fails, the line is added
                    ' without either of them.
                    If CBool(sValidaDuplicados.Trim) Then
                        '2 ahora si buscamos retirarnos el ident antes de comparar MP con la Mp a agregar y buscar repeticiones en el mismo documento
                        'LA ESTRUCTURA NO SE PUEDE AGREGAR LA MISMA MP/PROD PADRE E HIJO EN SU ESTRUCTURA DE PRODUCCION
                        If TxtCodigoMP.Text = txtCodigoP.Text Then
                            MsgBox("Error... El Producto / MP " & Trim(TxtCodigoMP.Text) & " no puede ser padre e hijo en la misma estructura", vbCritical)
                            Exit Sub
                        End If

                        ' The scan stops one short of Rows.Count, so the grid's last row is never
                        ' compared.
                        For i As Integer = 0 To grdContDatos.Rows.Count - 2
                            ' Both codes are trimmed before comparing, so padding does not hide a
                            ' repeat; letter case still counts.
                            If Trim(grdContDatos.Rows(i).Cells("grdMP").Value) = Trim(TxtCodigoMP.Text) Then
                                MsgBox("El producto/MP ya exsite en la estructura", vbExclamation)
                                Me.TxtCodigoMP.Focus()
                                Exit Sub
                            End If
                        Next
                    End If

                    grdContDatos.Rows.Add()
                    grdContDatos.Rows(ICont).Cells("grdMP").Value = Trim(TxtCodigoMP.Text)
                    grdContDatos.Rows(ICont).Cells("grdNombreMP").Value = Trim(TxtNombreMP.Text)
                    grdContDatos.Rows(ICont).Cells("grdSeccion").Value = Trim(CboSeccion.Text)
                    grdContDatos.Rows(ICont).Cells("grdComp_mt").Value = Trim(CboSeccion.SelectedValue)
                    grdContDatos.Rows(ICont).Cells("grdUnidad").Value = Trim(CboUnidad.Text)
                    grdContDatos.Rows(ICont).Cells("grdidunidad").Value = Trim(CboUnidad.SelectedValue)
                    ' Quantity is rounded to iDecimalesUnidades decimals, with digit grouping,
                    ' negatives in parentheses and no leading zero; with 2 decimals, 1234.5 shows
                    ' as 1,234.50 and 0.5 as .50, depending on the culture's separators.
                    grdContDatos.Rows(ICont).Cells("grdCantidad").Value = FormatNumber(TxtCantidad.Text.ToString, OdbConnection.iDecimalesUnidades, TriState.False, TriState.True, TriState.True)
                    grdContDatos.Rows(ICont).Cells("grdcodigo").Value = ISiguiente
                    ' Product id and mold id are joined with no separator; "12" and "3" give
                    ' "123".
                    grdContDatos.Rows(ICont).Cells("grdProducto").Value = Trim(txtIdProd.Text) & Trim(txtIdMolde.Text)
                    grdContDatos.Rows(ICont).Cells("grdidprodu01").Value = txtidMP.Text
                    grdContDatos.Rows(ICont).Cells("intGravado").Value = "0"
                    grdContDatos.Rows(ICont).Cells("RetirarMP").Value = chkRetirarEmp.Checked
                    ' The pending optimum level goes onto this line and is reset to 0 below, so
                    ' each line carries its own value.
                    grdContDatos.Rows(ICont).Cells("NivelOp").Value = iNivelOp
                    grdContDatos.Rows(ICont).Cells(Me.cFormula.Index).Value = "0"
                    grdContDatos.CurrentCell = grdContDatos.Rows(ICont).Cells("grdMP")
                    ' Entry fields are cleared after each add so the next line starts empty.
                    pnlContCondiciones.Enabled = True
                    TxtCodigoMP.Text = ""
                    TxtNombreMP.Text = ""
                    TxtCantidad.Text = ""
                    chkRetirarEmp.Checked = False
                    iNivelOp = 0
                End If
            End If
        Catch ex As Exception
            ' Any error is only shown to the user and is not raised again.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub grdContDatos_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles grdContDatos.CellValidating

    End Sub

    Private Sub chkBEstruc_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBEstruc.CheckedChanged
        ' Clearing first and then setting on Checked leaves chkDuplicaEstruc always equal to
        ' chkBEstruc.
        Me.chkDuplicaEstruc.Checked = False
        If Me.chkBEstruc.Checked = True Then
            Me.chkDuplicaEstruc.Checked = True
        End If
    End Sub

    Private Sub preparaModificaEstructura()
        Try
            'Esta funcion tiene como objetivo ver que hacemos con los estructuras existentes al crear un nuevo producto
            'pregunta: ¿Ya existe una estructura? si --> Entonces: ¿Desea duplicar esta estructura? no--> View de todas las estructuras SI --> c
            If Me.grdContDatos.Rows.Count < 2 Then
                If Me.chkDuplicaEstruc.Checked = True Then
                    Dim res As Double

                    ' No is the default button, so pressing Enter does not duplicate.
                    res = MessageBox.Show("¿Desea Duplicar esta Estructura de Producto? S/N", "Atención", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)

                    ' 6 is the numeric value of DialogResult.Yes; a Yes marks the structure as
                    ' existing, and anything else turns duplication off.
                    If res = "6" Then
                        'aqui necesito que si exste una estructura pero donde en Modificar el cliente decidio eliminarla toda
                        Me.chkEstructuraExistente.Checked = True
                    Else
                        'Aqui el cliente puede ya no DUPLICAR LA Estructura aunque tenga una padre, y entonces si crear una nueva estructura
                        Me.chkDuplicaEstruc.Checked = False
                    End If

                    ' The method returns after the question whatever the answer, so the steps
                    ' below wait for a later call.
                    Exit Sub
                End If
            End If

            ' With no existing structure, the list is filled with every mold structure of this
            ' product, ordered by mold code; a non-numeric product id is read as 0.
            If Me.chkEstructuraExistente.Checked = True Then

                ' res is set to "6" here, so the first branch is the one taken.
                Dim res As String = "6"

                If res = "6" Then
                    Me.chkDuplicaEstruc.Checked = True
                    Me.TxtCodigoMP.Focus()
                Else
                    If Me.chkDuplicaEstruc.Checked = True Then
                        Me.grdContDatos.Rows.Clear()                        'Limpiar grid primero
                    End If

                    Me.chkEstructuraExistente.Checked = True
                    Me.txtNivelOptimo.Text = "0"
                    Me.txtNombreM.Text = ""
                End If

            Else 'estado normal
                'Cargar el listbox con las diferentes ESTRUCTURAS que pueden tener ese producto
                Me.ICLSLlenaControl.llenalisbox(Me.lstEstructuras, "ml.codigo_m, ep.producto, EP.N_OPTIMO, ML.PROCESO, ML.ID_MOLDE, ML.NOMBRE", "moldes ml left join estruc_producto ep on ml.id_molde = ep.id_molde", "where ep.idprodu01=" & CLng(Val(Me.txtIdProd.Text)) & " order by ml.codigo_m ASC")
            End If

        Catch ex As Exception
            ' Errors are shown in a message box and not rethrown.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
End Namespace
