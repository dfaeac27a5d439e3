' Builds the material tree for one product by reading its top-level rows from ESTRUC_PRODUCTO. The
' catalog table joined to those rows depends on OdbConnection.sTipoSistema. For each row it looks
' up a code, name and unit abbreviation and scales the quantity by any conversion factor and by
' txtCantidad. It then adds the row both to resultado and, as a bold node, to tgvListaMat, and
' calls recursiveHijo to fill in the children under that node. Any exception ends the load and is
' shown in a message box.
Imports AdvancedDataGridView
Namespace COMERCIAL
Partial Public Class FrmIng13
    Inherits System.Windows.Forms.Form


#Region "Metodo para busqueda de estructuras"

    ''' <summary>
    ''' idProdu is only read here; it is joined into the WHERE text as a number. The grid and iRen
    ''' are reset before filling, so a second call replaces the tree. resultado is not cleared in
    ''' this method.
    ''' </summary>
    Private Sub estructura(ByRef idProdu As Integer)
        Try
            ' This starting node is replaced in each pass of the loop by the node that Nodes.Add
            ' returns.
            Dim objCopyNodeTree = New TreeGridNode
            Dim dtsEstruct As DataTable
            Dim sCodigo, sCodigoProd, sNombreProd, sCabreviaProd As String
            ' One bold font, taken from the grid's default cell font, is shared by every top-level
            ' node.
            Dim typeLetra As New Font(Me.tgvListaMat.DefaultCellStyle.Font, FontStyle.Bold)
            ' All three queries alias their columns the same way (ccodigoprod, cnombreprod,
            ' cidproducto, and so on), so the loop reads the same names whatever the system type.
            ' Only the joined catalog table and the eTipoBase value change.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' Padre='0' keeps only top-level rows, and N_optimo=1 keeps only rows with that
                ' flag set.
                dtsEstruct = ICLSDevuelveDts.DevuelveDTS("EP.padre as padre, EP.codigo as codigo, EP.producto as producto, EP.idprodu01 as cidproducto, M5.Ccodigop01 as ccodigoprod, M5.Cnombrep01 as cnombreprod, EP.Comp_mt as comp_mt, EP.Cantidad as cantidad, EP.Id_Molde as id_molde, EP.Rh as rh, comp_mt as comp_mt, EP.Proceso as proceso, EP.nombre as nombreproc",
                                                                    "ESTRUC_PRODUCTO as EP INNER JOIN Mgw10005 as M5 ON EP.idprodu01=M5.Cidprodu01",
                                                                    "WHERE idprodu01=" & idProdu & "  AND Padre='0' AND N_optimo=1", eTipoBase.Erp).Tables(0)
            ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                ' Same query as the branch above, joined to admProductos by CIDPRODUCTO and run
                ' against eTipoBase.Comercial.
                dtsEstruct = ICLSDevuelveDts.DevuelveDTS("EP.padre as padre, EP.codigo as codigo, EP.producto as producto, EP.idprodu01 as cidproducto, M5.CCODIGOPRODUCTO as ccodigoprod, M5.CNOMBREPRODUCTO as cnombreprod, EP.Comp_mt as comp_mt, EP.Cantidad as cantidad, EP.Id_Molde as id_molde, EP.Rh as rh, comp_mt as comp_mt, EP.Proceso as proceso, EP.nombre as nombreproc",
                                                                   "ESTRUC_PRODUCTO as EP INNER JOIN admProductos as M5 ON EP.idprodu01=M5.CIDPRODUCTO",
                                                                   "WHERE idprodu01=" & idProdu & "  AND Padre='0' AND N_optimo=1", eTipoBase.Comercial).Tables(0)
            Else
                ' Used for every other system type, joined to orgProduct by ProductID.
                dtsEstruct = ICLSDevuelveDts.DevuelveDTS("EP.padre as padre, EP.codigo as codigo, EP.producto as producto, EP.idprodu01 as cidproducto, M5.ProductKey as ccodigoprod, M5.ProductName as cnombreprod, EP.Comp_mt as comp_mt, EP.Cantidad as cantidad, EP.Id_Molde as id_molde, EP.Rh as rh, comp_mt as comp_mt, EP.Proceso as proceso, EP.nombre as nombreproc",
                                                                 "ESTRUC_PRODUCTO as EP INNER JOIN orgProduct as M5 ON EP.idprodu01=M5.ProductID",
                                                                 "WHERE idprodu01=" & idProdu & "  AND Padre='0' AND N_optimo=1", eTipoBase.CntVB).Tables(0)
            End If

            tgvListaMat.Rows.Clear()
            iRen = 0
            If dtsEstruct.Rows.Count > 0 Then
                ' The code comes from the first row only, and the same value is passed to
                ' recursiveHijo for every row.
                sCodigo = Trim(dtsEstruct.Rows(0).Item("codigo"))

                For i As Integer = 0 To dtsEstruct.Rows.Count - 1

                    Dim cbProduc, cbExiste As Double
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        ' ./ Si es un proceso me lo trae asi no mas
                        If (dtsEstruct(i).Item("nombreproc").ToString.Trim = "PROD-1" Or dtsEstruct(i).Item("nombreproc").ToString.Trim = "PROD-2") Then
                            ' When nombreproc trims to PROD-1 or PROD-2, cidproducto is read as an
                            ' idgtoext in tblgextras rather than a catalog product id. This lookup
                            ' result is not trimmed, unlike the catalog branch.
                            sCodigoProd = ICLSDevuelveDts.DevuelveValor("codgtoext", "tblgextras", "WHERE idgtoext=" & dtsEstruct(i).Item("cidproducto"), "S")
                            sNombreProd = ICLSDevuelveDts.DevuelveValor("nomgtoext", "tblgextras", "WHERE idgtoext=" & dtsEstruct(i).Item("cidproducto"), "S")
                            sCabreviaProd = ICLSDevuelveDts.DevuelveValor("Cabrevia01", "tblgextras INNER JOIN mgw10026 ON tblgextras.iunigtoext=mgw10026.cidunidad", "WHERE idgtoext=" & dtsEstruct(i).Item("cidproducto"), "S")
                        Else
                            ' Catalog code and name are trimmed; the unit abbreviation is trimmed
                            ' later only if a conversion applies.
                            sCodigoProd = ICLSDevuelveDts.DevuelveValor("Ccodigop01", "MGW10005", "WHERE CIDPRODU01=" & dtsEstruct(i).Item("cidproducto"), "S").Trim
                            sNombreProd = ICLSDevuelveDts.DevuelveValor("Cnombrep01", "MGW10005", "WHERE CIDPRODU01=" & dtsEstruct(i).Item("cidproducto"), "S").Trim
                            sCabreviaProd = ICLSDevuelveDts.DevuelveValor("Cabrevia01", "mgw10005 INNER JOIN mgw10026 ON mgw10005.cidunida01=mgw10026.cidunidad", "WHERE CIDPRODU01=" & dtsEstruct(i).Item("cidproducto"), "S")
                        End If
                    ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                        ' ./ Si es un proceso me lo trae asi no mas
                        If (dtsEstruct(i).Item("nombreproc").ToString.Trim = "PROD-1" Or dtsEstruct(i).Item("nombreproc").ToString.Trim = "PROD-2") Then
                            sCodigoProd = ICLSDevuelveDts.DevuelveValor("codgtoext", "tblgextras", "WHERE idgtoext=" & dtsEstruct(i).Item("cidproducto"), "S")
                            sNombreProd = ICLSDevuelveDts.DevuelveValor("nomgtoext", "tblgextras", "WHERE idgtoext=" & dtsEstruct(i).Item("cidproducto"), "S")
                            ' The unit abbreviation comes from admUnidadesMedidaPeso, matched on
                            ' the extra's iunigtoext.
                            sCabreviaProd = ICLSDevuelveDts.DevuelveValor("CABREVIATURA", "tblgextras INNER JOIN admUnidadesMedidaPeso ON tblgextras.iunigtoext=admUnidadesMedidaPeso.cidunidad", "WHERE idgtoext=" & dtsEstruct(i).Item("cidproducto"), "S")
                        Else
                            sCodigoProd = ICLSDevuelveDts.DevuelveValor("CCODIGOPRODUCTO", "admProductos", "WHERE CIDPRODUCTO=" & dtsEstruct(i).Item("cidproducto"), "S").Trim
                            sNombreProd = ICLSDevuelveDts.DevuelveValor("CNOMBREPRODUCTO", "admProductos", "WHERE CIDPRODUCTO=" & dtsEstruct(i).Item("cidproducto"), "S").Trim
                            sCabreviaProd = ICLSDevuelveDts.DevuelveValor("CABREVIATURA", "admProductos INNER JOIN admUnidadesMedidaPeso ON admProductos.cidunidadbase=admUnidadesMedidaPeso.cidunidad", "WHERE CIDPRODUCTO=" & dtsEstruct(i).Item("cidproducto"), "S")
                        End If
                    Else
                        ' ./ Si es un proceso me lo trae asi no mas
                        If (dtsEstruct(i).Item("nombreproc").ToString.Trim = "PROD-1" Or dtsEstruct(i).Item("nombreproc").ToString.Trim = "PROD-2") Then
                            sCodigoProd = ICLSDevuelveDts.DevuelveValor("codgtoext", "tblgextras", "WHERE idgtoext=" & dtsEstruct(i).Item("cidproducto"), "S")
                            sNombreProd = ICLSDevuelveDts.DevuelveValor("nomgtoext", "tblgextras", "WHERE idgtoext=" & dtsEstruct(i).Item("cidproducto"), "S")
                            sCabreviaProd = ICLSDevuelveDts.DevuelveValor("ItemValue", "tblgextras INNER JOIN engRefCombo ON tblgextras.iunigtoext=engRefCombo.ComboID", "WHERE idgtoext=" & dtsEstruct(i).Item("cidproducto"), "S")
                        Else
                            sCodigoProd = ICLSDevuelveDts.DevuelveValor("ProductKey", "orgProduct", "WHERE ProductID=" & dtsEstruct(i).Item("cidproducto"), "S").Trim
                            sNombreProd = ICLSDevuelveDts.DevuelveValor("ProductName", "orgProduct", "WHERE ProductID=" & dtsEstruct(i).Item("cidproducto"), "S").Trim
                            ' Here the unit is matched on engRefCombo.ItemValue, so the returned
                            ' ItemValue equals orgProduct.Unit.
                            sCabreviaProd = ICLSDevuelveDts.DevuelveValor("ItemValue", "orgProduct INNER JOIN engRefCombo ON orgProduct.Unit=engRefCombo.ItemValue", "WHERE ProductID=" & dtsEstruct(i).Item("cidproducto"), "S")
                        End If
                    End If

                    ' ./ Agregaremos a la abreviatura de la unidad de maniobra la abrev. de la unidad de conversión
                    If ICLSDevuelveDts.DevuelveValor("FactConv", "unidad_conversion", "where cidprodu01=" & dtsEstruct(i).Item("cidproducto").ToString.Trim(), "I") <> 0 Then
                        ' Reached only when unidad_conversion has a nonzero FactConv for the
                        ' product. The conversion unit's abbreviation is added after a slash; for
                        ' example, KG plus PZA shows as KG/PZA.
                        Dim AbrevConv As String = ""

                        ' Both the second system type and any other share the
                        ' admUnidadesMedidaPeso lookup in the else branch.
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            AbrevConv = ICLSDevuelveDts.DevuelveValor("um.CABREVIA01", "mgw10026 um inner join unidad_conversion uc on uc.uidestruc = um.CIDUNIDAD", "where uc.cidprodu01 = " & dtsEstruct(i).Item("cidproducto").ToString.Trim(), "S")
                        Else
                            AbrevConv = ICLSDevuelveDts.DevuelveValor("um.CABREVIATURA", "admUnidadesMedidaPeso um inner join unidad_conversion uc on uc.uidestruc = um.CIDUNIDAD", "where uc.cidprodu01 = " & dtsEstruct(i).Item("cidproducto").ToString.Trim(), "S")
                        End If

                        sCabreviaProd = Trim(sCabreviaProd) & "/" & Trim(AbrevConv)
                    End If

                    cbProduc = 0
                    cbExiste = 0

                    ' The same factor is queried again; zero means no conversion for this product.
                    Dim fact As Double = ICLSDevuelveDts.DevuelveValor("FactConv", "unidad_conversion", "where cidprodu01=" & dtsEstruct(i).Item("cidproducto").ToString.Trim(), "I")

                    ' Example: cantidad 2.5 with fact 4 gives 10, and a txtCantidad of 3 then
                    ' makes it 30. Both branches get the cost the same way.
                    If fact <> 0 Then
                        cbProduc = dtsEstruct(i).Item("cantidad") * fact
                        cbExiste = dCostoProd(dtsEstruct(i).Item("cidproducto").ToString.Trim())
                    Else
                        cbProduc = dtsEstruct(i).Item("cantidad")
                        cbExiste = dCostoProd(dtsEstruct(i).Item("cidproducto").ToString.Trim())
                    End If
                    ' CDbl throws on text that is not numeric. The Catch below then shows the
                    ' message and stops the loop.
                    cbProduc *= CDbl(txtCantidad.Text)
                    ' sCodPadre is overwritten on each pass, so after the loop it holds the last
                    ' row's code.
                    sCodPadre = dtsEstruct(i).Item("ccodigoprod").ToString.Trim
                    ' The quantity is formatted with a leading zero digit, while cost and total
                    ' are not. The total is quantity times cost; for example, 30 × 1.5 gives 45.
                    resultado.Rows.Add(dtsEstruct(i).Item("proceso").ToString.Trim, dtsEstruct(i).Item("ccodigoprod").ToString.Trim, sCodigoProd, sNombreProd, sCabreviaProd, FormatNumber(cbProduc, OdbConnection.iDecimalesUnidades, TriState.True, TriState.True, TriState.True), dtsEstruct(i).Item("padre").ToString.Trim, FormatNumber(cbExiste, OdbConnection.iDecimalesUnidades, TriState.False, TriState.True, TriState.True), FormatNumber((cbProduc * cbExiste), OdbConnection.iDecimalesUnidades, TriState.False, TriState.True, TriState.True))
                    ' The node carries code, name, process, unit and quantity, and its last cell
                    ' holds cidproducto.
                    objCopyNodeTree = Me.tgvListaMat.Nodes.Add(sCodigoProd, sNombreProd, dtsEstruct(i).Item("proceso").ToString.Trim, sCabreviaProd, FormatNumber(cbProduc, OdbConnection.iDecimalesUnidades, TriState.True, TriState.True, TriState.True), vbTrue, vbFalse, vbBlack, dtsEstruct(i).Item("cidproducto").ToString.Trim)

                    ' iRen counts the top-level nodes added.
                    iRen += 1
                    objCopyNodeTree.DefaultCellStyle.BackColor = Color.LightSteelBlue
                    objCopyNodeTree.DefaultCellStyle.ForeColor = Color.Blue
                    objCopyNodeTree.DefaultCellStyle.Font = typeLetra

                    ' The rh column supplies the node's image index, with a blank value treated as
                    ' 0.
                    Dim sImagen As String = (dtsEstruct.Rows(i).Item("rh").ToString.Trim)
                    Dim iImange As Integer
                    If sImagen = "" Then
                        iImange = 0
                    Else
                        ' Implicit string-to-Integer conversion; a value that is not numeric
                        ' throws and is caught below.
                        iImange = sImagen
                    End If
                    objCopyNodeTree.ImageIndex = iImange
                    ' The node is expanded before recursiveHijo adds its children.
                    objCopyNodeTree.Expand()

                    ' The quantity is passed as the raw txtCantidad text, not the scaled cbProduc.
                    Call recursiveHijo(sCodigo, dtsEstruct.Rows(i).Item("ccodigoprod").ToString.Trim, Me.txtCantidad.Text, objCopyNodeTree)
                Next i
            Else
                ' Shown when the product has no top-level structure rows; the grid is left empty.
                MsgBox("El producto no cuenta con estructura")
            End If

        Catch ex As Exception
            ' Nodes and resultado rows added before the failure stay in place.
            MessageBox.Show(ex.Message)
        End Try

    End Sub

#End Region


End Class
End Namespace
