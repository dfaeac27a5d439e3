' Builds the bill-of-materials tree for the form by walking product structures recursively. Each
' call reads the structure rows whose padre equals a given structure code, then looks up each
' child's code, name, unit and process and scales its quantity. Each child is added both as a row
' to resultado and as a node under the given tree node. Children whose comp_mt is 4, 2 or 1 are
' structures themselves, so the method calls itself on their optimal root structure and passes the
' scaled quantity down. The form-level counter iRen must match the grid row of each added node,
' because cost totals are written back by row index, and dCostoComp collects totals across all
' calls.
Namespace COMERCIAL
Partial Public Class FrmIng13
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' codigoP is the structure code whose child rows are listed, dCanPadre is that structure's
    ''' already scaled quantity, and nodoP is the tree node that receives the children; results go
    ''' to resultado, the tree, iRen and dCostoComp.
    ''' </summary>
    Private Sub recursiveHijo(ByRef codigoP As String, ByRef padreHijo As String, ByRef dCanPadre As Double, ByRef nodoP As AdvancedDataGridView.TreeGridNode)
        Dim dsEstrucHijo As DataTable
        Dim sCodPro, sNombrePro, sCodPadreP, sUniProp As String
        Dim nHijo As AdvancedDataGridView.TreeGridNode = New AdvancedDataGridView.TreeGridNode()
        ' One bold font is built per call and shared by every component node at this level.
        Dim font As New Font(Me.tgvListaMat.DefaultCellStyle.Font, FontStyle.Bold)
        ' Running total of quantity times unit cost for the non-component children seen so far; it
        ' is local, so each recursion level keeps its own.
        Dim dCostoTotHijo As Double

        dCostoTotHijo = 0

        If (OdbConnection.sTipoSistema = "AdminPAQ") Then
            ' Rows come ordered by comp_mt descending, and that order decides which non-component
            ' costs are already in dCostoTotHijo when a component row's total is written. The two
            ' branches differ only in the last argument passed to DevuelveDTS.
            dsEstrucHijo = ICLSDevuelveDts.DevuelveDTS("EP.padre as padre, EP.codigo as codigo, EP.producto as producto, EP.idprodu01 as cidproducto, '' as ccodigoprod, '' as cnombreprod, EP.Comp_mt as comp_mt, EP.Cantidad as cantidad, EP.Id_Molde as id_molde, EP.Rh as rh, comp_mt as comp_mt, EP.Proceso as proceso, EP.n_optimo as n_optimo, EP.nombre as nombreproc", "ESTRUC_PRODUCTO as EP", "WHERE EP.padre='" & Replace(codigoP, "'", "''") & "' order by EP.comp_mt desc", 16).Tables(0)
        Else
            dsEstrucHijo = ICLSDevuelveDts.DevuelveDTS("EP.padre as padre, EP.codigo as codigo, EP.producto as producto, EP.idprodu01 as cidproducto, '' as ccodigoprod, '' as cnombreprod, EP.Comp_mt as comp_mt, EP.Cantidad as cantidad, EP.Id_Molde as id_molde, EP.Rh as rh, comp_mt as comp_mt, EP.Proceso as proceso, EP.n_optimo as n_optimo, EP.nombre as nombreproc", "ESTRUC_PRODUCTO as EP", "WHERE EP.padre='" & Replace(codigoP, "'", "''") & "' order by EP.comp_mt desc", 13).Tables(0)
        End If

        For fila = 0 To (dsEstrucHijo.Rows.Count - 1)

            ' Process key of the child's own optimal root structure (padre '0', n_optimo 1); a
            ' "NULL" text result is shown as a single space.
            Dim NvoProceso As String = ICLSDevuelveDts.DevuelveValor("procesos.clave", "ESTRUC_PRODUCTO INNER JOIN procesos ON estruc_producto.proceso=procesos.clave", "WHERE idprodu01=" & dsEstrucHijo(fila).Item("cidproducto") & " AND padre='0' and n_optimo=1", "S").Trim()

            If (NvoProceso = "NULL") Then
                NvoProceso = " "
            End If

            ' Rows whose process name is PROD-1 or PROD-2 take their code, name and unit from
            ' tblgextras by idgtoext, and other rows use the product catalog. Each of the two
            ' named system types, and the fallback, uses its own catalog and unit tables.
            If (OdbConnection.sTipoSistema = "AdminPAQ") Then
                If (dsEstrucHijo(fila).Item("nombreproc").ToString.Trim = "PROD-1" Or dsEstrucHijo(fila).Item("nombreproc").ToString.Trim = "PROD-2") Then
                    sCodPro = ICLSDevuelveDts.DevuelveValor("codgtoext", "tblgextras", "WHERE idgtoext=" & dsEstrucHijo(fila).Item("cidproducto"), "S")
                    sNombrePro = ICLSDevuelveDts.DevuelveValor("nomgtoext", "tblgextras", "WHERE idgtoext=" & dsEstrucHijo(fila).Item("cidproducto"), "S")
                    sUniProp = ICLSDevuelveDts.DevuelveValor("Cabrevia01", "tblgextras INNER JOIN mgw10026 ON tblgextras.iunigtoext=mgw10026.cidunidad", "WHERE idgtoext=" & dsEstrucHijo(fila).Item("cidproducto"), "S")
                Else
                    sCodPro = ICLSDevuelveDts.DevuelveValor("Ccodigop01", "MGW10005", "WHERE CIDPRODU01=" & dsEstrucHijo(fila).Item("cidproducto"), "S").Trim
                    sNombrePro = ICLSDevuelveDts.DevuelveValor("Cnombrep01", "MGW10005", "WHERE CIDPRODU01=" & dsEstrucHijo(fila).Item("cidproducto"), "S").Trim
                    sUniProp = ICLSDevuelveDts.DevuelveValor("Cabrevia01", "mgw10005 INNER JOIN mgw10026 ON mgw10005.cidunida01=mgw10026.cidunidad", "WHERE CIDPRODU01=" & dsEstrucHijo(fila).Item("cidproducto"), "S")
                End If
            ElseIf (OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL") Then
                If (dsEstrucHijo(fila).Item("nombreproc").ToString.Trim = "PROD-1" Or dsEstrucHijo(fila).Item("nombreproc").ToString.Trim = "PROD-2") Then
                    sCodPro = ICLSDevuelveDts.DevuelveValor("codgtoext", "tblgextras", "WHERE idgtoext=" & dsEstrucHijo(fila).Item("cidproducto"), "S")
                    sNombrePro = ICLSDevuelveDts.DevuelveValor("nomgtoext", "tblgextras", "WHERE idgtoext=" & dsEstrucHijo(fila).Item("cidproducto"), "S")
                    sUniProp = ICLSDevuelveDts.DevuelveValor("CABREVIATURA", "tblgextras INNER JOIN admUnidadesMedidaPeso ON tblgextras.iunigtoext=admUnidadesMedidaPeso.cidunidad", "WHERE idgtoext=" & dsEstrucHijo(fila).Item("cidproducto"), "S")
                Else
                    sCodPro = ICLSDevuelveDts.DevuelveValor("CCODIGOPRODUCTO", "admProductos", "WHERE CIDPRODUCTO=" & dsEstrucHijo(fila).Item("cidproducto"), "S").Trim
                    sNombrePro = ICLSDevuelveDts.DevuelveValor("CNOMBREPRODUCTO", "admProductos", "WHERE CIDPRODUCTO=" & dsEstrucHijo(fila).Item("cidproducto"), "S").Trim
                    sUniProp = ICLSDevuelveDts.DevuelveValor("CABREVIATURA", "admProductos INNER JOIN admUnidadesMedidaPeso ON admProductos.cidunidadbase=admUnidadesMedidaPeso.cidunidad", "WHERE CIDPRODUCTO=" & dsEstrucHijo(fila).Item("cidproducto"), "S")
                End If
            Else
                If (dsEstrucHijo(fila).Item("nombreproc").ToString.Trim = "PROD-1" Or dsEstrucHijo(fila).Item("nombreproc").ToString.Trim = "PROD-2") Then
                    sCodPro = ICLSDevuelveDts.DevuelveValor("codgtoext", "tblgextras", "WHERE idgtoext=" & dsEstrucHijo(fila).Item("cidproducto"), "S")
                    sNombrePro = ICLSDevuelveDts.DevuelveValor("nomgtoext", "tblgextras", "WHERE idgtoext=" & dsEstrucHijo(fila).Item("cidproducto"), "S")
                    sUniProp = ICLSDevuelveDts.DevuelveValor("ItemValue", "tblgextras INNER JOIN engRefCombo ON tblgextras.iunigtoext=engRefCombo.ComboID", "WHERE idgtoext=" & dsEstrucHijo(fila).Item("cidproducto"), "S")
                Else
                    sCodPro = ICLSDevuelveDts.DevuelveValor("ProductKey", "orgProduct", "WHERE ProductID=" & dsEstrucHijo(fila).Item("cidproducto"), "S").Trim
                    sNombrePro = ICLSDevuelveDts.DevuelveValor("ProductName", "orgProduct", "WHERE ProductID=" & dsEstrucHijo(fila).Item("cidproducto"), "S").Trim
                    sUniProp = ICLSDevuelveDts.DevuelveValor("ItemValue", "orgProduct INNER JOIN engRefCombo ON orgProduct.Unit=engRefCombo.ItemValue", "WHERE ProductID=" & dsEstrucHijo(fila).Item("cidproducto"), "S")
                End If
            End If

            ' A nonzero FactConv in unidad_conversion marks an extra unit, and the shown unit
            ' becomes the base abbreviation, a slash and the converted abbreviation.
            If (ICLSDevuelveDts.DevuelveValor("FactConv", "unidad_conversion", "where cidprodu01=" & dsEstrucHijo(fila).Item("cidproducto").ToString.Trim, "I") <> 0) Then 'Si tiene factor de conversión extra, se aplica
                Dim sUnidadConvProductoHijo As String = ""
                If (OdbConnection.sTipoSistema = "AdminPAQ") Then
                    sUnidadConvProductoHijo = ICLSDevuelveDts.DevuelveValor("um.CABREVIA01", "mgw10026 um inner join unidad_conversion uc on uc.uidestruc = um.CIDUNIDAD", "where uc.cidprodu01 = " & dsEstrucHijo(fila).Item("cidproducto").ToString.Trim, "S")
                Else
                    sUnidadConvProductoHijo = ICLSDevuelveDts.DevuelveValor("um.CABREVIATURA", "admUnidadesMedidaPeso um inner join unidad_conversion uc on uc.uidestruc = um.CIDUNIDAD", "where uc.cidprodu01 = " & dsEstrucHijo(fila).Item("cidproducto").ToString.Trim, "S")
                End If
                sUniProp = Trim(sUniProp) & "/" & Trim(sUnidadConvProductoHijo)
            End If
            Dim dCanPadreHijo As Double = 0
            ' The same factor is read again to scale the structure quantity: cantidad 2.5 with
            ' FactConv 4 gives 10, while a zero factor leaves cantidad unchanged.
            Dim dFactor2HS As Double = ICLSDevuelveDts.DevuelveValor("FactConv", "unidad_conversion", "where cidprodu01=" & dsEstrucHijo(fila).Item("cidproducto").ToString.Trim, "I")
            If (dFactor2HS <> 0) Then 'Si tiene factor de conversión extra, se aplica
                dCanPadreHijo = CDbl(dsEstrucHijo(fila).Item("cantidad")) * dFactor2HS
            Else
                dCanPadreHijo = dsEstrucHijo(fila).Item("cantidad")
            End If

            Dim dCostoHijo As Double = 0
            ' Plain materials (comp_mt other than 4, 2 or 1) take their unit cost from dCostoProd;
            ' components get 0 here, because their cost is summed from their children.
            If (dsEstrucHijo(fila).Item("comp_mt").ToString.Trim <> "4" And dsEstrucHijo(fila).Item("comp_mt").ToString.Trim <> "2" And dsEstrucHijo(fila).Item("comp_mt").ToString.Trim <> "1") Then
                dCostoHijo = dCostoProd(dsEstrucHijo(fila).Item("cidproducto").ToString.Trim)
            Else
                dCostoHijo = 0
            End If

            ' Code of the product whose optimal root structure is codigoP. It depends only on
            ' codigoP, so it is the same for every row in this call, and it is stored as the
            ' parent code in resultado.
            If (OdbConnection.sTipoSistema = "AdminPAQ") Then
                sCodPadreP = ICLSDevuelveDts.DevuelveValor("M5.CCODIGOP01", "ESTRUC_PRODUCTO as EP INNER JOIN MGW10005 as M5 ON EP.idprodu01=M5.CIDPRODU01", "where EP.codigo = '" & Replace(codigoP, "'", "''") & "' and EP.padre = '0' and EP.n_optimo = 1", "S").Trim
            ElseIf (OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL") Then
                sCodPadreP = ICLSDevuelveDts.DevuelveValor("M5.CCODIGOPRODUCTO", "ESTRUC_PRODUCTO as EP INNER JOIN admProductos as M5 ON EP.idprodu01=M5.CIDPRODUCTO", "where EP.codigo = '" & Replace(codigoP, "'", "''") & "' and EP.padre = '0' and EP.n_optimo = 1", "S").Trim
            Else
                sCodPadreP = ICLSDevuelveDts.DevuelveValor("M5.ProductKey", "ESTRUC_PRODUCTO as EP INNER JOIN orgProduct as M5 ON EP.idprodu01=M5.ProductID", "where EP.codigo = '" & Replace(codigoP, "'", "''") & "' and EP.padre = '0' and EP.n_optimo = 1", "S").Trim
            End If

            ' Quantity rule: COM-2 and PROD-2 rows are fixed at 1, and rows whose parent code
            ' equals sCodPadre are multiplied by the quantity typed in txtCantidad. Deeper rows
            ' are multiplied by the parent's scaled quantity, so cantidad 3 under a component
            ' scaled to 2 gives 6.
            If (dsEstrucHijo(fila).Item("nombreproc").ToString.Trim = "COM-2" Or dsEstrucHijo(fila).Item("nombreproc").ToString.Trim = "PROD-2") Then
                dCanPadreHijo = 1
            ElseIf (sCodPadre = sCodPadreP) Then
                dCanPadreHijo *= txtCantidad.Text
            Else
                dCanPadreHijo *= dCanPadre
            End If

            ' resultado and the tree receive the same values, but the tree quantity is formatted
            ' without a leading zero for values below 1, and the tree node also stores codigoP and
            ' the product id.
            resultado.Rows.Add(NvoProceso, sCodPadreP, sCodPro, sNombrePro, sUniProp, FormatNumber(dCanPadreHijo, OdbConnection.iDecimalesUnidades, TriState.True), dsEstrucHijo(fila).Item("padre").ToString.Trim, FormatNumber(dCostoHijo, OdbConnection.iDecimalesUnidades, TriState.True), FormatNumber((dCanPadreHijo * dCostoHijo), OdbConnection.iDecimalesUnidades, TriState.True))
            nHijo = nodoP.Nodes.Add(sCodPro, sNombrePro, NvoProceso.Trim(), sUniProp, FormatNumber(dCanPadreHijo, OdbConnection.iDecimalesUnidades, TriState.False), FormatNumber(dCostoHijo, OdbConnection.iDecimalesUnidades, TriState.True), FormatNumber((dCanPadreHijo * dCostoHijo), OdbConnection.iDecimalesUnidades, TriState.True), codigoP, dsEstrucHijo(fila).Item("cidproducto").ToString.Trim)
            ' Component nodes are shown in blue and bold and are left out of dCostoTotHijo; only
            ' plain materials add quantity times cost to it.
            If (dsEstrucHijo(fila).Item("comp_mt").ToString.Trim = "4" Or dsEstrucHijo(fila).Item("comp_mt").ToString.Trim = "2" Or dsEstrucHijo(fila).Item("comp_mt").ToString.Trim = "1") Then
                nHijo.DefaultCellStyle.BackColor = Color.LightSteelBlue
                nHijo.DefaultCellStyle.ForeColor = Color.Blue
                nHijo.DefaultCellStyle.Font = font
            Else
                dCostoTotHijo += (dCanPadreHijo * dCostoHijo)
            End If

            Dim iTipoComponente As String
            iTipoComponente = dsEstrucHijo(fila).Item("comp_mt").ToString.Trim
            Dim iTipoImagen As Integer
            ' The node icon index is comp_mt read as a number, or 3 when comp_mt is empty; a
            ' non-numeric comp_mt would fail the conversion to Integer.
            If iTipoComponente = "" Then
                iTipoImagen = 3
            Else
                iTipoImagen = iTipoComponente
            End If
            nHijo.ImageIndex = iTipoImagen
            ' iRen counts the grid rows added so far across all recursion levels, so after this
            ' step iRen - 1 is the row of nHijo.
            iRen = iRen + 1

            ' This child's scaled quantity is passed down so that its own children multiply by
            ' it. The recursion follows the child's optimal root structure.
            If (dsEstrucHijo(fila).Item("comp_mt").ToString.Trim = "4" Or dsEstrucHijo(fila).Item("comp_mt").ToString.Trim = "2" Or dsEstrucHijo(fila).Item("comp_mt").ToString.Trim = "1") Then
                ' The recursion descends into the child's optimal root structure, found by its
                ' product id, not into the row's own codigo.
                Dim sCodHijo As String = ICLSDevuelveDts.DevuelveValor("codigo", "ESTRUC_PRODUCTO", "WHERE Idprodu01=" & Trim(dsEstrucHijo(fila).Item("cidproducto")) & " and N_Optimo=1  and padre='0'", "S").Trim
                nHijo.Expand()
                ' Captured before the recursive call, because that call advances iRen for every
                ' descendant row.
                Dim iRenHijo As Integer = iRen - 1
                Dim sPHijo As String = dsEstrucHijo(fila).Item("ccodigoprod").ToString.Trim()
                recursiveHijo(sCodHijo, sPHijo, dCanPadreHijo, nHijo)
                ' This level's running total goes into the first column of row iRenHijo and into
                ' the form-wide dCostoComp.
                Me.tgvListaMat(0, iRenHijo).Value = FormatNumber(dCostoTotHijo, OdbConnection.iDecimalesUnidades, TriState.True, TriState.False, TriState.False)
                ' dCostoComp is a form field, so it sums these level totals across every recursion
                ' level.
                dCostoComp += dCostoTotHijo
            End If
        Next

    End Sub

End Class
End Namespace
