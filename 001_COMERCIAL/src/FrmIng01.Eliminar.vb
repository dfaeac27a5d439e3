' Deletes structure rows of a product and looks up the product and mould data that the form's
' other handlers rely on. eliminar has two modes, chosen by chkBEstruc. One deletes a whole
' structure: its header row by product-mould key and level, then the rows sharing the selected
' row's Padre. The other deletes a single row: an unsaved grid row is dropped together with its
' tree node, and a saved row is deleted by codigo. Each database delete is followed by an insert
' into log_estruc, whose date format depends on sTipoSistema. DevuelveIdProducto clears the mould
' boxes before resolving the product, so the mould has to be resolved again after a product
' change.
Imports System.Data.Odbc
Imports EXCEL = Microsoft.Office.Interop.Excel
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports LORLEREL.Ordenes
Imports System.Data

Imports System.Data.SqlClient
Namespace COMERCIAL
Partial Public Class FrmIng01
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every value is read from the current grid row and the text boxes before any confirmation, so
    ''' a non-numeric txtIdProd or txtNivelOptimo fails in the Integer conversions and ends in the
    ''' Catch message with nothing deleted.
    ''' </summary>
    Private Sub eliminar()
        Try
            ' An empty grid has no current row to read, so the message is posted and focus goes
            ' back to the raw-material code box.
            If grdContDatos.Rows.Count = 0 Then
                ICLSLlenaControl.Mensaje(Mensajes, picMsj, "No se puede Eliminar por falta de registros", 0)
                TxtCodigoMP.Focus()
            Else
                ' Calling Mensaje with empty text replaces any earlier status message.
                ICLSLlenaControl.Mensaje(Mensajes, picMsj, "")
                Dim scodigo As String = Trim(grdContDatos.CurrentRow.Cells("grdcodigo").Value)
                Dim Padre As String = Trim(grdContDatos.CurrentRow.Cells("Padre").Value)
                Dim MP As String = Trim(grdContDatos.CurrentRow.Cells("grdMP").Value)
                Dim ProductoP As String = Trim(txtCodigoP.Text)
                Dim IdProducto As Integer = txtIdProd.Text
                ' Procto is the product id followed directly by the mould id, the same key
                ' tstGuardar_Click stores in Estruc_Producto.PRODUCTO; product 15 with mould 3
                ' gives "153".
                Dim Procto As String = Trim(txtIdProd.Text) & Trim(txtIdMolde.Text)
                ' Fecha is taken once here and reused by whichever log insert runs below.
                Dim Fecha As DateTime = ICLSLlenaControl.FechaServer()
                Dim Usuario As String = ObtieneUsuario(FrmPrincipal.Susuario)
                Dim Nivel As Integer = txtNivelOptimo.Text
                ' Checked means the whole structure of the product and mould is removed; unchecked
                ' means only the selected grid row is removed.
                If chkBEstruc.Checked = True Then
                    Dim DtEstruc_Molde As DataTable
                    ' If moldes_maquina has any rows for this product and mould, the deletion is
                    ' refused before the user is even asked to confirm.
                    DtEstruc_Molde = ICLSdevuelveDts.DevuelveDTS("*", "moldes_maquina ", " where idprodu01= " & Trim(txtIdProd.Text) & " AND cve_molde=" & Trim(txtIdMolde.Text) & "", 0).Tables(0)
                    If DtEstruc_Molde.Rows.Count > 0 Then
                        MessageBox.Show("No se puede eliminar esta estructura porque tiene una relación operación/centros de trabajo.")
                        Exit Sub
                    End If
                    If MessageBox.Show("ATENCIÓN... ¿Deseas eliminar la Estructura del Producto seleccionado?", "Atención", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1) = vbYes Then
                        ' Counts rows where this product appears as a child (Padre other than '0')
                        ' with an optimum level above 1; any such row means another structure uses
                        ' it.
                        Dim ExisteComp As Integer = ICLSdevuelveDts.DevuelveValor("COUNT(Idprodu01) AS ExisteComp", "ESTRUC_PRODUCTO", "WHERE Idprodu01=" & IdProducto & " AND Padre <> '0' AND N_Optimo > 1", "S")
                        ' ExisteComp < 1 = False reads as ExisteComp >= 1: zero lets the deletion
                        ' go on, and one or more stops it.
                        If ExisteComp < 1 = False Then
                            MessageBox.Show("El Producto esta ligado a una estructura", "No se puede eliminar", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            txtNivelOptimo.Focus()
                            Exit Sub
                        End If
                        ' The delete runs only when chkEstructuraExistente is checked; otherwise
                        ' the user is told to pick the product and mould, and nothing is removed.
                        If chkEstructuraExistente.Checked = True Then
                            ' The first statement removes the header row for this product-mould
                            ' key at the current level; the second removes every row whose Padre
                            ' equals the Padre read from the selected grid row.
                            ICLSManttoTablas.operacion("DELETE FROM Estruc_Producto WHERE PRODUCTO='" & Procto & "' and N_Optimo = " & Nivel)
                            ICLSManttoTablas.operacion("DELETE FROM Estruc_Producto WHERE Padre='" & Padre & "'")

                            ' In one sTipoSistema dialect the date is written as an unquoted
                            ' braced literal with time; otherwise it is a quoted date-only string.
                            ' Here Producto holds txtCodigoP and Producto_p holds the selected
                            ' row's material.
                            If sTipoSistema = "AdminPAQ" Then
                                ICLSManttoTablas.operacion("INSERT INTO log_estruc (Producto,Producto_p,Fecha,Usuario,Movimiento,Nivel,Padre,Codigo) VALUES ('" & ProductoP & "','" & MP & "'," & Fecha.ToString("{^yyyy/MM/dd HH:mm:ss}") & "," & "'" & Usuario & "','Eliminación'," & GNivel & ",'" & txtCodigoM.Text & "','" & Trim(txtCodigo.Text) & "')")
                            Else
                                ICLSManttoTablas.operacion("INSERT INTO log_estruc (Producto,Producto_p,Fecha,Usuario,Movimiento,Nivel,Padre,Codigo) VALUES ('" & ProductoP & "','" & MP & "','" & Fecha.ToString("yyyy/MM/dd") & "'," & "'" & Usuario & "','Eliminación'," & GNivel & ",'" & txtCodigoM.Text & "','" & Trim(txtCodigo.Text) & "')")
                            End If
                            ' After the delete the screen is cleared and lstEstructuras is
                            ' reloaded with the mould structures still left for the product.
                            LimpiaPantalla()
                            ICLSLlenaControl.llenalisbox(lstEstructuras, "ml.codigo_m, ep.producto, EP.N_OPTIMO, ML.PROCESO, ML.ID_MOLDE, ML.NOMBRE", "moldes ml left join estruc_producto ep on ml.id_molde = ep.id_molde", "where ep.idprodu01=" & txtIdProd.Text & " order by ml.codigo_m ASC")
                        Else
                            MessageBox.Show("Para eliminar el modulo del producto seleccione el producto y molde", "Atención")
                            Exit Sub
                        End If
                    End If
                Else
                    ' Single-row mode: the intGravado cell tells whether the row was ever written
                    ' to the database.
                    If MessageBox.Show("Deseas eliminar el registro selecionado", "Atención", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = vbYes Then
                        ' "0" marks a row added in the grid but never saved, so it is removed from
                        ' the tree and the grid only, with no SQL and no log entry.
                        If grdContDatos.CurrentRow.Cells("intGravado").Value = "0" Then
                            ' Looks for the node whose second column equals the grid row's first
                            ' column; only the first match is removed, and if none matches the
                            ' tree is left as it is.
                            For i As Integer = 0 To Me.TreeGridView1.RowCount - 1
                                If Me.grdContDatos(0, Me.grdContDatos.CurrentRow.Index).Value = Me.TreeGridView1(1, i).Value Then
                                    Me.TreeGridView1.Nodes.RemoveAt(i)
                                    Exit For
                                End If
                            Next
                            grdContDatos.Rows.RemoveAt(grdContDatos.CurrentCell.RowIndex)
                        Else
                            ' A saved row is deleted by its unique codigo and then removed from
                            ' the grid. Its log row swaps Producto and Producto_p compared with
                            ' the whole-structure delete, putting the material first.
                            ICLSManttoTablas.operacion("DELETE FROM Estruc_Producto WHERE codigo='" & scodigo & "'")
                            grdContDatos.Rows.RemoveAt(grdContDatos.CurrentCell.RowIndex)
                            If sTipoSistema = "AdminPAQ" Then
                                ICLSManttoTablas.operacion("INSERT INTO log_estruc (Producto,Producto_p,Fecha,Usuario,Movimiento,Nivel,Padre,Codigo) VALUES ('" & MP & "','" & ProductoP & "'," & Fecha.ToString("{^yyyy/MM/dd HH:mm:ss}") & "," & "'" & Usuario & "','Eliminación'," & GNivel & ",'" & Padre & "','" & scodigo & "')")
                            Else
                                ICLSManttoTablas.operacion("INSERT INTO log_estruc (Producto,Producto_p,Fecha,Usuario,Movimiento,Nivel,Padre,Codigo) VALUES ('" & MP & "','" & ProductoP & "','" & Fecha.ToString("yyyy/MM/dd") & "'," & "'" & Usuario & "','Eliminación'," & GNivel & ",'" & Padre & "','" & scodigo & "')")
                            End If
                        End If

                    End If
                End If
            End If
        Catch ex As Exception
            ' Any failure, whether a conversion or a statement, is only shown as a message;
            ' statements that already ran are not undone here.
            Call MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Opens FrmIng14 modally for the current product. The code goes through FrmIng14.Gcodigo, and
    ''' the level and name go through GCampo1 and GCampo2, all of which are set before ShowDialog.
    ''' </summary>
    Private Sub TstEstruc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TstEstruc.Click
        If txtCodigoP.Text = "" Then
            ICLSLlenaControl.Mensaje(Mensajes, picMsj, "Seleccione un producto", 3)
        Else
            FrmIng14.Gcodigo = Trim(txtCodigoP.Text)
            GCampo1 = txtNivelOptimo.Text
            GCampo2 = txtNombreP.Text
            FrmIng14.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' A section must be chosen first. For the "Componente" section, the material is added only
    ''' when buscaComponente finds a structure of its own; every other section adds without that
    ''' check.
    ''' </summary>
    Private Sub btnAgregar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregar.Click
        If CboSeccion.Text = "" Then
            MsgBox("No se puede agregar esté elemento ya que no ha seleccionado ningun elemento en la lista de sección" & vbCr & "_____________________________" & vbCr & "Nota si no hay elementos en la lista de selección, favor de ir a la siguiente opción: Configuración General >>Ingeniería>>Cátalogos de Elementos de Estructuras de Materias Primas y PT; ahi podrá activarlos.")
        Else
            If CboSeccion.Text.Trim = "Componente" Then
                If buscaComponente() > 0 Then
                    AgregarElemento()
                Else
                    MsgBox("El elemento que intenta agregar no es un componente", MsgBoxStyle.Critical)
                End If
            Else
                AgregarElemento()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns 1 when txtidMP's product has a top-level structure row (padre '0') and 0 otherwise;
    ''' a "NULL" text from DevuelveValor is taken as no row found.
    ''' </summary>
    Private Function buscaComponente() As Byte
        Dim sPadre As String = ICLSdevuelveDts.DevuelveValor("padre", "estruc_producto", "WHERE padre='0' AND idprodu01=" & txtidMP.Text, "S")
        If sPadre = "NULL" Then
            Return 0
        Else
            Return 1
        End If
    End Function

    ''' <summary>
    ''' Builds the next document name from the product code, the optimum level and a counter one
    ''' past the count from buscarArchivos, then opens FormD to capture the image into the
    ''' EstrucProducto folder.
    ''' </summary>
    Private Sub tstAdjuntar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstAdjuntar.Click
        Try
            Dim Nombre As String
            Dim frm As FormD
            Dim nRuta As String
            Dim Archivos As Integer

            If txtCodigoP.Text.Trim = "" Or txtNivelOptimo.Text.Trim = "" Or txtNivelOptimo.Text.Trim = "0" Then
                MessageBox.Show("Seleccione el producto y su nivel Optimo", "Atención", MessageBoxButtons.OK)
                Exit Sub
            End If

            Archivos = buscarArchivos()
            pnlArchivos.Visible = True
            ' Counts below 10 get "-0" before the number, so code ABC at level 2 with 3 existing
            ' files gives ABC_2-04.
            If Archivos < 10 Then
                Nombre = txtCodigoP.Text.Trim & "_" & txtNivelOptimo.Text.Trim & "-0" & CStr(Archivos + 1)
            Else
                Nombre = txtCodigoP.Text.Trim & "_" & txtNivelOptimo.Text.Trim & CStr(Archivos + 1)
            End If

            nRuta = FrmPrincipal.PRutaEmpresa & "\Documentos\EstrucProducto"
            ' For this system type the path is prefixed with the application's start-up folder, so
            ' PRutaEmpresa is treated as relative; other types use it as it is.
            If sTipoSistema = "LORLEREL I COMERCIAL" Then
                nRuta = Application.StartupPath & "\" & FrmPrincipal.PRutaEmpresa & "\Documentos\EstrucProducto"
            End If
            frm = New FormD("Digitalizar Imagen", nRuta & "\", Nombre)

            Nombre = frm.showdialog1
        Catch ex As Exception
            Call MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub tstSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstSalir.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Scans the grid's first column in order and returns 1 on the first match, or 0 when the grid
    ''' is empty or nothing matches.
    ''' </summary>
    Private Function buscaElemento(ByRef sCodigo As String) As Byte
        Dim iCont As Byte = 0
        For i As Integer = 0 To grdContDatos.RowCount - 1
            If Me.grdContDatos.Item(0, i).Value = sCodigo Then
                iCont = 1
                Exit For
            End If
        Next
        Return iCont
    End Function
    ''' <summary>
    ''' Resolves txtCodigoP to a product name and id, always clearing the mould code, key and id
    ''' boxes first.
    ''' </summary>
    Private Sub DevuelveIdProducto()
        Try
            Dim adoRegistro As System.Data.DataRow
            Dim dsDatos As DataSet
            Dim DtProducto As New DataTable
            Dim ContCuantos As Integer
            txtCodigo.Text = ""
            txtcve_Molde.Text = ""
            txtIdMolde.Text = ""

            ' Each branch queries a different catalogue but aliases its columns to Cnombrep01 and
            ' Cidprodu01, so the reading loop works for all three. Single quotes in the typed code
            ' are doubled for the SQL literal.
            If sTipoSistema = "AdminPAQ" Then
                dsDatos = ICLSdevuelveDts.DevuelveDTS("Cnombrep01, Cidprodu01", "MGW10005", " WHERE Ccodigop01 ='" & txtCodigoP.Text.Replace("'", "''") & "' and CSTATUSP01=1 AND CTIPOPRO01=1")
            ElseIf sTipoSistema = "LORLEREL I COMERCIAL" Then
                dsDatos = ICLSdevuelveDts.DevuelveDTS("CNOMBREPRODUCTO Cnombrep01,CIDPRODUCTO Cidprodu01", "admProductos", " WHERE CCODIGOPRODUCTO ='" & txtCodigoP.Text.Replace("'", "''") & "' and CSTATUSPRODUCTO=1 AND CTIPOPRODUCTO=1", 0)
            Else
                ' In this branch the typed text is matched against the product name, and any
                ' ProductTypeID except 4 is accepted.
                dsDatos = ICLSdevuelveDts.DevuelveDTS("ProductName Cnombrep01,ProductID Cidprodu01", "orgProduct", " WHERE ProductName ='" & txtCodigoP.Text.Replace("'", "''") & "' and ProductTypeID<>4", 0)
            End If

            DtProducto = dsDatos.Tables(0)
            ContCuantos = DtProducto.Rows.Count
            ' When several rows match, the last row's name and id stay in the boxes; when none
            ' match, the product boxes and the whole screen are cleared.
            If ContCuantos < 1 = False Then
                For Each adoRegistro In DtProducto.Rows

                    txtNombreP.Text = Trim(adoRegistro.Item("Cnombrep01"))
                    txtIdProd.Text = adoRegistro.Item("Cidprodu01")
                Next
            Else
                txtNombreP.Text = ""
                txtIdProd.Text = ""
                LimpiaPantalla()
            End If
        Catch ex As Exception
            Call MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Looks up the mould by the code in txtCodigoM and fills its id, trimmed code, name and key;
    ''' when no mould matches, the boxes keep their earlier values.
    ''' </summary>
    Private Sub DevuelveIdmolde()
        Try
            Dim adoRegistro As System.Data.DataRow
            Dim dsDatos As DataSet
            Dim DtProducto As New DataTable
            Dim ContCuantos As Integer
            dsDatos = ICLSdevuelveDts.DevuelveDTS("Codigo_M, Nombre, id_Molde, cve_molde", "Moldes", " WHERE Codigo_M ='" & txtCodigoM.Text.Replace("'", "''") & "'")
            DtProducto = dsDatos.Tables(0)
            ContCuantos = DtProducto.Rows.Count
            If ContCuantos < 1 = False Then
                For Each adoRegistro In DtProducto.Rows
                    txtIdMolde.Text = Trim(adoRegistro.Item("id_Molde"))
                    txtCodigoM.Text = Trim(adoRegistro.Item("codigo_m"))
                    txtNombreM.Text = Trim(adoRegistro.Item("nombre"))
                    txtcve_Molde.Text = Trim(adoRegistro.Item("cve_molde"))
                Next
            End If
        Catch ex As Exception
            Call MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Reverse lookup from txtIdMolde to the mould's code, name and key. txtIdMolde must hold a
    ''' number because it goes unquoted into the WHERE clause, and unlike DevuelveIdmolde the values
    ''' are not trimmed.
    ''' </summary>
    Private Sub DevuelveCodigoM()
        Try
            Dim adoRegistro As System.Data.DataRow
            Dim dsDatos As DataSet
            Dim DtProducto As New DataTable
            Dim ContCuantos As Integer
            dsDatos = ICLSdevuelveDts.DevuelveDTS("Codigo_M, Nombre, cve_molde", "Moldes", " WHERE id_Molde =" & txtIdMolde.Text, 0)
            DtProducto = dsDatos.Tables(0)
            ContCuantos = DtProducto.Rows.Count
            If ContCuantos < 1 = False Then
                For Each adoRegistro In DtProducto.Rows
                    txtCodigoM.Text = adoRegistro.Item("codigo_m")
                    txtNombreM.Text = adoRegistro.Item("nombre")
                    txtcve_Molde.Text = adoRegistro.Item("cve_molde")
                Next
            End If
        Catch ex As Exception
            Call MessageBox.Show(ex.Message)
        End Try
    End Sub


End Class
End Namespace
