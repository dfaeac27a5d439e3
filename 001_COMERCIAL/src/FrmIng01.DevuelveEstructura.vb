' Loads a product's structure from the estruc_producto table into FrmIng01 and lists the documents
' attached to that product. DevuelveEstructura looks up the product name from the id and mold in
' the text boxes. It copies the header row (padre "0") into the form fields and adds one grid row
' per component, taking codes, names and units from the catalog that sTipoSistema selects.
' buscarArchivos counts files in the company's Documentos\EstrucProducto folder whose name prefix
' is product code, underscore, optimal level. tstAdjuntar_MouseMove uses that count as a gate
' before listing the same files through a C:\Temporal copy, and every routine reports exceptions
' in a message box instead of rethrowing.
Imports System.IO

Namespace COMERCIAL
Partial Public Class FrmIng01
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads estruc_producto by product id and mold. It either loads the whole structure into the
    ''' header controls and grdContDatos, or marks chkEstructuraExistente when none exists. With
    ''' chkDuplicaEstruc checked, the grid is cleared first and a missing structure does not exit
    ''' early; control instead falls through to clearing txtCodigo and txtcve_Molde.
    ''' </summary>
    Private Sub DevuelveEstructura()
        Try

            Dim strNombreProd As String
            Dim DTSEstrucProd As DataTable

            ' Collects the non-empty results of ValidaAnexo20 for component rows, joined with ",
            ' ", so that one alert after the loop can name all of them.
            Dim avisosPadres As String = ""

            If chkDuplicaEstruc.Checked = True Then
                Me.grdContDatos.Rows.Clear()
            End If

            ' Val turns a blank or non-numeric id into 0, so the WHERE clause stays numeric. Both
            ' "" and the literal text "NULL" count as no structure below.
            strNombreProd = Trim(ICLSdevuelveDts.DevuelveValor("rtrim(ltrim(Producto))", "estruc_producto", " WHERE idprodu01 = " & Val(Trim(txtIdProd.Text)) & " and id_Molde=" & Val(Trim(txtIdMolde.Text)), "S"))
            If chkDuplicaEstruc.Checked = True Then
                Me.grdContDatos.Rows.Clear()
            Else
                ' Without duplication, no structure means exit with chkEstructuraExistente set, so
                ' the grid and header fields keep their previous values.
                If strNombreProd = "" Or strNombreProd = "NULL" Then
                    Me.chkEstructuraExistente.Checked = True
                    Exit Sub
                End If
                Me.grdContDatos.Rows.Clear()
            End If

            If strNombreProd <> "" And strNombreProd <> "NULL" Then

                ' This second query selects by product name, not by id, so every row that shares
                ' that name is loaded. Single quotes are doubled to keep the SQL literal intact.
                DTSEstrucProd = ICLSdevuelveDts.DevuelveDTS("*", "estruc_producto", " WHERE Producto ='" & strNombreProd.Replace("'", "''") & "'", OrigenDatos).Tables(0)
                If DTSEstrucProd.Rows.Count > 0 Then
                    ' The flag mirrors chkDuplicaEstruc: checked when duplicating, cleared when an
                    ' existing structure is simply loaded.
                    Me.chkEstructuraExistente.Checked = chkDuplicaEstruc.Checked

                    ' j indexes grid rows and advances only for component rows. t counts every
                    ' table row, header included, so DTSEstrucProd(t) stays on the same record as
                    ' ROW.
                    Dim j As Integer = 0
                    Dim t As Integer = 0
                    For Each ROW As DataRow In DTSEstrucProd.Rows

                        Dim prodPadre As String = ROW("padre").ToString.Trim

                        ' The row whose padre is "0" is the header, and its values fill the form
                        ' fields. DevuelveCodigoM runs after each such header row.
                        If Trim(ROW("padre")) = "0" Then

                            Me.txtIdMolde.Text = ROW("id_Molde")

                            Me.cboUnidadP.SelectedValue = ROW("UNIDAD")

                            Me.txtLineasP.Text = ROW("Lineas")

                            Me.txtRH.Text = ROW("rh")

                            Me.cboProcesos.SelectedValue = Trim(ROW("Proceso"))

                            Me.txtNivelOptimo.Text = ROW("N_Optimo")

                            Me.txtPesoUnitario.Text = ROW("Peso_u")

                            Me.txtPesoColada.Text = ROW("peso_c")

                            Me.txtRangoD.Text = ROW("rango")

                            Me.txtCodigo.Text = ROW("codigo")

                            DevuelveCodigoM()         'llamar a la funcion
                        Else
                            Dim resultadosModificaciones As String = ValidaAnexo20(ROW("idprodu01"))
                            If resultadosModificaciones <> "" Then
                                avisosPadres &= resultadosModificaciones & ", "
                            End If
                            ' Rows.Add appends at the end, and the grid was cleared above with no
                            ' header row added to it, so the new row's index equals j.
                            Me.grdContDatos.Rows.Add()
                            ' comp_mt "7" rows named PROD-1 or PROD-2 take their code and name
                            ' from tblgextras. Every other row, including other comp_mt 7 rows,
                            ' uses the product catalog of the active system: mgw10005 for
                            ' AdminPAQ, admProductos for LORLEREL I COMERCIAL, and orgProduct
                            ' otherwise.
                            If ROW("comp_mt") <> "7" Then 'PRODUCTO NORMAL

                                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                    Me.grdContDatos.Rows(j).Cells("grdMP").Value = Trim(ICLSdevuelveDts.DevuelveValor("trim(ccodigop01)", "mgw10005", " WHERE cidprodu01 = " & ROW("idprodu01"), "S"))
                                    Me.grdContDatos.Rows(j).Cells("grdNombreMP").Value = Trim(ICLSdevuelveDts.DevuelveValor("trim(cnombrep01)", "mgw10005", " WHERE cidprodu01 = " & ROW("idprodu01"), "S"))

                                ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                                    Me.grdContDatos.Rows(j).Cells("grdMP").Value = Trim(ICLSdevuelveDts.DevuelveValor("CCODIGOPRODUCTO", "admProductos", " WHERE CIDPRODUCTO = " & ROW("idprodu01"), "S"))
                                    Me.grdContDatos.Rows(j).Cells("grdNombreMP").Value = Trim(ICLSdevuelveDts.DevuelveValor("cnombreproducto", "admProductos", " WHERE CIDPRODUCTO = " & ROW("idprodu01"), "S"))

                                Else
                                    Me.grdContDatos.Rows(j).Cells("grdMP").Value = Trim(ICLSdevuelveDts.DevuelveValor("ProductKey", "orgProduct", " WHERE ProductID = " & ROW("idprodu01"), "S"))
                                    Me.grdContDatos.Rows(j).Cells("grdNombreMP").Value = Trim(ICLSdevuelveDts.DevuelveValor("ProductName", "orgProduct", " WHERE ProductID = " & ROW("idprodu01"), "S"))

                                End If
                            Else

                                If ROW("nombre").ToString.Trim = "PROD-1" Or ROW("nombre").ToString.Trim = "PROD-2" Then
                                    Me.grdContDatos.Rows(j).Cells("grdMP").Value = ICLSdevuelveDts.DevuelveValor("codgtoext", "tblgextras", "WHERE idgtoext=" & ROW("idprodu01"), "S").Trim
                                    Me.grdContDatos.Rows(j).Cells("grdNombreMP").Value = ICLSdevuelveDts.DevuelveValor("nomgtoext", "tblgextras", "WHERE idgtoext=" & ROW("idprodu01"), "S").Trim
                                Else

                                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                        Me.grdContDatos.Rows(j).Cells("grdMP").Value = Trim(ICLSdevuelveDts.DevuelveValor("trim(ccodigop01)", "mgw10005", " WHERE cidprodu01 = " & ROW("idprodu01"), "S"))
                                        Me.grdContDatos.Rows(j).Cells("grdNombreMP").Value = Trim(ICLSdevuelveDts.DevuelveValor("trim(cnombrep01)", "mgw10005", " WHERE cidprodu01 = " & ROW("idprodu01"), "S"))
                                    ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                                        Me.grdContDatos.Rows(j).Cells("grdMP").Value = Trim(ICLSdevuelveDts.DevuelveValor("CCODIGOPRODUCTO", "admProductos", " WHERE CIDPRODUCTO = " & ROW("idprodu01"), "S"))
                                        Me.grdContDatos.Rows(j).Cells("grdNombreMP").Value = Trim(ICLSdevuelveDts.DevuelveValor("cnombreproducto", "admProductos", " WHERE CIDPRODUCTO = " & ROW("idprodu01"), "S"))

                                    Else
                                        Me.grdContDatos.Rows(j).Cells("grdMP").Value = Trim(ICLSdevuelveDts.DevuelveValor("ProductKey", "orgProduct", " WHERE ProductID = " & ROW("idprodu01"), "S"))
                                        Me.grdContDatos.Rows(j).Cells("grdNombreMP").Value = Trim(ICLSdevuelveDts.DevuelveValor("ProductName", "orgProduct", " WHERE ProductID = " & ROW("idprodu01"), "S"))

                                    End If
                                End If
                            End If


                            ' The section cell shows the Clave from TblConceptosTK for the
                            ' inventory document type whose ident equals comp_mt. The raw comp_mt
                            ' is kept in a separate cell.
                            Me.grdContDatos.Rows(j).Cells("grdSeccion").Value = Trim(ICLSdevuelveDts.DevuelveValor("rtrim(ltrim(Clave))", "TblConceptosTK", " WHERE CtipoDoc=" & TiposDoc.Inventario & " and ident = " & ROW("comp_mt"), "S"))
                            Me.grdContDatos.Rows(j).Cells("grdComp_mt").Value = ROW("comp_mt")

                            ' Unit names follow the same three-way system switch, while
                            ' grdidunidad keeps the stored unit id.
                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                Me.grdContDatos.Rows(j).Cells("grdUnidad").Value = Trim(ICLSdevuelveDts.DevuelveValor("trim(CNOMBREU01)", "MGW10026", " WHERE CIDUNIDAD = " & ROW("unidad"), "S"))
                            ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                                Me.grdContDatos.Rows(j).Cells("grdUnidad").Value = Trim(ICLSdevuelveDts.DevuelveValor("CNOMBREUNIDAD", "admUnidadesMedidaPeso", " WHERE CIDUNIDAD = " & ROW("unidad"), "S"))
                            Else

                                Me.grdContDatos.Rows(j).Cells("grdUnidad").Value = Trim(ICLSdevuelveDts.DevuelveValor("ItemValue", "engRefCombo", " WHERE ComboID = " & ROW("unidad"), "S"))
                            End If

                            Me.grdContDatos.Rows(j).Cells("grdidunidad").Value = ROW("unidad")

                            Dim strcantidad As String = DTSEstrucProd(t).Item("cantidad")
                            If strcantidad.Contains("E") Then
                                Dim ent As String = strcantidad.Substring(0, strcantidad.IndexOf("E"))
                                Dim exp As Integer = strcantidad.Substring(strcantidad.IndexOf("E") + 1)
                                Dim resto As String = strcantidad.Substring(strcantidad.IndexOf("E") + 2, 5)

                                If ent.Contains(".") Then
                                    ent = ent.Replace(".", "")
                                End If

                                Dim cero As String = "0."
                                For i As Integer = 1 To exp - 1
                                    cero = cero & "0"
                                Next

                                cero = cero & ent

                                Me.grdContDatos.Rows(j).Cells("grdCantidad").Value = FormatNumber(cero, OdbConnection.iDecimalesUnidades, False, False, False)

                            Else
                                ' FormatNumber rounds to iDecimalesUnidades decimals, with a
                                ' leading zero, parentheses for negatives and digit grouping; e.g.
                                ' 1234.5 with 3 decimals becomes 1,234.500 in an English culture.
                                Me.grdContDatos.Rows(j).Cells("grdCantidad").Value = FormatNumber(ROW("cantidad"), OdbConnection.iDecimalesUnidades, True, True, True)

                            End If

                            Me.grdContDatos.Rows(j).Cells("grdcodigo").Value = Trim(ROW("codigo"))

                            Me.grdContDatos.Rows(j).Cells("grdProducto").Value = Trim(ROW("producto"))

                            Me.grdContDatos.Rows(j).Cells("grdidprodu01").Value = ROW("idprodu01")

                            ' intGravado and cFormula get the fixed values "1" and "0" on every
                            ' loaded row.
                            Me.grdContDatos.Rows(j).Cells("intGravado").Value = "1"

                            Me.grdContDatos.Rows(j).Cells("Padre").Value = Trim(ROW("padre"))

                            Me.grdContDatos.Rows(j).Cells("RetirarMP").Value = Trim(ROW("RetirarMP"))

                            Me.grdContDatos.Rows(j).Cells("cTipoServ").Value = Trim(ROW("nombre"))
                            Me.grdContDatos.Rows(j).Cells(cFormula.Index).Value = "0"

                            j = j + 1


                        End If

                        t = t + 1
                    Next

                    If avisosPadres <> "" Then
                        ' Cuts at the last comma to drop the trailing ", ", so "A, B, " becomes
                        ' "A, B".
                        avisosPadres = avisosPadres.Substring(0, avisosPadres.LastIndexOf(","))
                        MessageBox.Show("El producto " & avisosPadres & " no tiene relación con los Códigos o UM del SAT.", "Alerta", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If

                End If
            Else
                ' Reached only when chkDuplicaEstruc is checked and no product name was found,
                ' since the unchecked case exits earlier.
                Me.txtCodigo.Text = ""
                Me.txtcve_Molde.Text = ""


            End If



        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Checking chkDuplicaEstruc also checks chkBEstruc; unchecking it leaves chkBEstruc as it is.
    ''' </summary>
    Private Sub chkDuplicaEstruc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDuplicaEstruc.CheckedChanged
        Try
            If chkDuplicaEstruc.Checked = True Then
                Me.chkBEstruc.Checked = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Runs on every mouse move over tstAdjuntar. It needs a product code and a non-zero optimal
    ''' level, and buscarArchivos must find at least one match; buscarArchivos also creates the
    ''' folder when it is missing.
    ''' </summary>
    Private Sub tstAdjuntar_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tstAdjuntar.MouseMove
        Try

            If Me.txtCodigoP.Text.Trim = "" Or Me.txtNivelOptimo.Text.Trim = "" Or Me.txtNivelOptimo.Text.Trim = "0" Then Exit Sub

            If Me.buscarArchivos > 0 Then
                Dim rutaE As String

                ' AdminPAQ uses PRutaEmpresa as given, and every other system prefixes the
                ' application folder. buscarArchivos differs: it adds the prefix only for LORLEREL
                ' I COMERCIAL.
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    rutaE = FrmPrincipal.PRutaEmpresa & "\Documentos\EstrucProducto\"
                Else
                    rutaE = FrmPrincipal.PRutaEmpresa
                    rutaE = My.Application.Info.DirectoryPath & "\" & rutaE & "\Documentos\EstrucProducto\"
                End If

                ' The list is rebuilt only while pnlArchivos is visible, and that same step hides
                ' the panel.
                If pnlArchivos.Visible = True Then
                    pnlArchivos.Visible = False
                    ListView1.Items.Clear()
                    Dim objDir As New IO.DirectoryInfo(rutaE)

                    Dim NombreFic As IO.FileInfo
                    Dim lvt As ListViewItem
                    If System.IO.Directory.Exists("C:\Temporal") = False Then System.IO.Directory.CreateDirectory("C:\Temporal")

                    For Each NombreFic In objDir.GetFiles()
                        ' The part of the name before the last hyphen must equal code_level. For
                        ' code ABC and level 5, "ABC_5-plano.pdf" is copied, while "ABC_5-a-b.pdf"
                        ' (prefix "ABC_5-a") and names without a hyphen are skipped.
                        If NombreFic.Name.Contains("-") Then
                            If NombreFic.Name.Substring(0, NombreFic.Name.LastIndexOf("-")) = Me.txtCodigoP.Text.Trim & "_" & Me.txtNivelOptimo.Text.Trim Then
                                NombreFic.CopyTo("C:\Temporal\" & NombreFic.Name)
                            End If
                        End If

                    Next

                    ' Every file present in C:\Temporal is listed, not only the ones just copied.
                    Dim objDir2 As New IO.DirectoryInfo("C:\Temporal")

                    For Each NombreFic In objDir2.GetFiles()
                        Dim iconForFile As Icon = SystemIcons.WinLogo
                        lvt = New ListViewItem(NombreFic.Name, 0)

                        ' Icons are cached in ImageList1 by extension, so ExtractAssociatedIcon
                        ' runs once per new extension and later files reuse the key.
                        If Not (Me.ImageList1.Images.ContainsKey(NombreFic.Extension)) Then
                            iconForFile = System.Drawing.Icon.ExtractAssociatedIcon(NombreFic.FullName)
                            ImageList1.Images.Add(NombreFic.Extension, iconForFile)
                        End If
                        lvt.ImageKey = NombreFic.Extension

                        Me.ListView1.Items.Add(lvt)
                    Next

                    ' A hidden cmd process removes the folder. Shell starts it without waiting, so
                    ' the method returns before the deletion finishes.
                    Dim comando As String = "cmd.exe /c rmdir /s /q " & "C:\Temporal"
                    Shell(comando, AppWinStyle.Hide)
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Counts the files in the company's Documentos\EstrucProducto folder whose prefix before the
    ''' last hyphen equals txtCodigoP &amp; "_" &amp; txtNivelOptimo, both trimmed. The function has
    ''' no declared return type, so the Integer count comes back as Object.
    ''' </summary>
    Public Function buscarArchivos()
        Dim rutaArchivos As String = FrmPrincipal.PRutaEmpresa & "\Documentos\EstrucProducto\"

        ' Only LORLEREL I COMERCIAL prefixes the application folder here. Other systems use
        ' PRutaEmpresa as given.
        If OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
            rutaArchivos = My.Application.Info.DirectoryPath & "\" & rutaArchivos
        End If

        ' Creating the folder first lets GetFiles run on first use; a newly created folder yields
        ' 0.
        If Not System.IO.Directory.Exists(rutaArchivos) Then

            System.IO.Directory.CreateDirectory(rutaArchivos)

        End If

        Dim objDir As New IO.DirectoryInfo(rutaArchivos)
        Dim NombreFic As IO.FileInfo
        Dim contarAr As Integer = 0
        For Each NombreFic In objDir.GetFiles()
            Dim codigoProdNivel As String
            If NombreFic.Name.Contains("-") Then
                codigoProdNivel = NombreFic.Name.Substring(0, NombreFic.Name.LastIndexOf("-"))
                Dim vcodigoProd As String = Me.txtCodigoP.Text.Trim
                Dim vvnivelOptimo As String = Me.txtNivelOptimo.Text.Trim
                If codigoProdNivel = Me.txtCodigoP.Text.Trim & "_" & Me.txtNivelOptimo.Text.Trim Then contarAr += 1
            End If

        Next

        Return contarAr

    End Function

End Class
End Namespace
