' When the background explosion job finishes, this handler turns each row of dttEstrucProducto
' into a row of grdExplosion. For every row it asks ICLSDevuelveDts.DevuelveValor for code, name,
' unit abbreviation, extra amount, base unit and conversion factor, picking tables and column
' names by OdbConnection.sTipoSistema. Ids PROD-1 and PROD-2 are read from tblgextras instead of
' the product table. The quantity and unit may then be adjusted through unidad_conversion before
' the row is added. The grid is sorted, a message is shown and the form's controls are handed to
' BloqueaControl.
Imports System.Data.SqlClient

Namespace COMERCIAL
Partial Public Class FrmIng13
    Inherits System.Windows.Forms.Form

#Region "Eventos del BackGroundWorker"
    ''' <summary>
    ''' Runs on the UI thread after bgwExplosion ends, so dttEstrucProducto must already be filled
    ''' by the worker and grdExplosion can be touched directly.
    ''' </summary>
    Private Sub bgwExplosion_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwExplosion.RunWorkerCompleted
        ' Hides the wait form first, so it is gone even if the filling below throws.
        ocultaform()
        Try
            ' True only when the table has at least one row; an empty table skips the fill and the
            ' sort but still reaches the message and BloqueaControl.
            If dttEstrucProducto.Rows.Count - 1 >= 0 Then
                Dim ipos As Integer
                Dim sCodProducto, snomProd, sImporteExtra, sfact_conv, scveunidad, sUnidadBase As String
                Dim dCantidad As Double
                ' Each lookup below runs as its own DevuelveValor query, so one grid row costs
                ' about eight to ten queries.
                For ipos = 0 To dttEstrucProducto.Rows.Count - 1
                    ' The three system branches read the id from different column names
                    ' (CIDPRODUCTO, cIdProducto, ProductID) and from different product and unit
                    ' tables.
                    If OdbConnection.sTipoSistema = "RalvoTor" Then
                        ' Or evaluates both comparisons; either match sends the code, name and
                        ' unit lookups to tblgextras keyed by idgtoext.
                        If dttEstrucProducto(ipos).Item("CIDPRODUCTO").ToString.Trim = "PROD-1" Or dttEstrucProducto(ipos).Item("CIDPRODUCTO").ToString.Trim = "PROD-2" Then
                            sCodProducto = ICLSDevuelveDts.DevuelveValor("codgtoext", "tblgextras", "WHERE idgtoext=" & dttEstrucProducto(ipos).Item("CIDPRODUCTO"), "S")
                            snomProd = ICLSDevuelveDts.DevuelveValor("nomgtoext", "tblgextras", "WHERE idgtoext=" & dttEstrucProducto(ipos).Item("CIDPRODUCTO"), "S")
                            scveunidad = ICLSDevuelveDts.DevuelveValor("Cabrevia01", "tblgextras INNER JOIN mgw10026 ON tblgextras.iunigtoext=mgw10026.cidunidad", "WHERE idgtoext=" & dttEstrucProducto(ipos).Item("CIDPRODUCTO"), "S")
                        Else
                            sCodProducto = ICLSDevuelveDts.DevuelveValor("Ccodigop01", "MGW10005", "WHERE CIDPRODU01=" & dttEstrucProducto(ipos).Item("CIDPRODUCTO"), "S").Trim
                            snomProd = ICLSDevuelveDts.DevuelveValor("Cnombrep01", "MGW10005", "WHERE CIDPRODU01=" & dttEstrucProducto(ipos).Item("CIDPRODUCTO"), "S").Trim
                            scveunidad = ICLSDevuelveDts.DevuelveValor("Cabrevia01", "mgw10005 INNER JOIN mgw10026 ON mgw10005.cidunida01=mgw10026.cidunidad", "WHERE CIDPRODU01=" & dttEstrucProducto(ipos).Item("CIDPRODUCTO"), "S")
                        End If
                        ' Extra amount, base unit and factor are always read from MGW10005, even
                        ' for the PROD-1 and PROD-2 ids.
                        sImporteExtra = ICLSDevuelveDts.DevuelveValor("Cimporte02", "MGW10005", "WHERE CIDPRODU01=" & dttEstrucProducto(ipos).Item("CIDPRODUCTO"), "S").Trim
                        sUnidadBase = ICLSDevuelveDts.DevuelveValor("cidunida01", "MGW10005", "WHERE CIDPRODU01=" & dttEstrucProducto(ipos).Item("CIDPRODUCTO"), "S").Trim
                        ' Only products with CTIPOPRO01=1 and CSTATUSP01=1 yield a factor here.
                        sfact_conv = ICLSDevuelveDts.DevuelveValor("UC.FactConv", "MGW10005 M5 LEFT JOIN UNIDAD_CONVERSION UC ON M5.CIDPRODU01=UC.CIDPRODU01", " Where CTIPOPRO01=1 and CSTATUSP01=1 and UC.CIDPRODU01=" & dttEstrucProducto(ipos).Item("CIDPRODUCTO"), "S").Trim
                    Else
                        ' Every sTipoSistema value other than RalvoTor and this one falls to the
                        ' orgProduct branch.
                        If OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                            If dttEstrucProducto(ipos).Item("cIdProducto").ToString.Trim = "PROD-1" Or dttEstrucProducto(ipos).Item("cIdProducto").ToString.Trim = "PROD-2" Then
                                sCodProducto = ICLSDevuelveDts.DevuelveValor("codgtoext", "tblgextras", "WHERE idgtoext=" & dttEstrucProducto(ipos).Item("cIdProducto"), "S")
                                snomProd = ICLSDevuelveDts.DevuelveValor("nomgtoext", "tblgextras", "WHERE idgtoext=" & dttEstrucProducto(ipos).Item("cIdProducto"), "S")
                                scveunidad = ICLSDevuelveDts.DevuelveValor("CABREVIATURA", "tblgextras INNER JOIN admUnidadesMedidaPeso ON tblgextras.iunigtoext=admUnidadesMedidaPeso.cidunidad", "WHERE idgtoext=" & dttEstrucProducto(ipos).Item("cIdProducto"), "S")
                            Else
                                sCodProducto = ICLSDevuelveDts.DevuelveValor("CCODIGOPRODUCTO", "admProductos", "WHERE CIDPRODUCTO=" & dttEstrucProducto(ipos).Item("cIdProducto"), "S").Trim
                                snomProd = ICLSDevuelveDts.DevuelveValor("CNOMBREPRODUCTO", "admProductos", "WHERE CIDPRODUCTO=" & dttEstrucProducto(ipos).Item("cIdProducto"), "S").Trim
                                scveunidad = ICLSDevuelveDts.DevuelveValor("CABREVIATURA", "admProductos INNER JOIN admUnidadesMedidaPeso ON admProductos.cidunidadbase=admUnidadesMedidaPeso.cidunidad", "WHERE CIDPRODUCTO=" & dttEstrucProducto(ipos).Item("cIdProducto"), "S")
                            End If
                            sImporteExtra = ICLSDevuelveDts.DevuelveValor("CIMPORTEEXTRA2", "admProductos", "WHERE CIDPRODUCTO=" & dttEstrucProducto(ipos).Item("cIdProducto"), "S").Trim
                            sUnidadBase = ICLSDevuelveDts.DevuelveValor("CIDUNIDADBASE", "admProductos", "WHERE CIDPRODUCTO=" & dttEstrucProducto(ipos).Item("cIdProducto"), "S").Trim
                            sfact_conv = ICLSDevuelveDts.DevuelveValor("FactConv", "admProductos LEFT JOIN UNIDAD_CONVERSION ON admProductos.CIDPRODUCTO=UNIDAD_CONVERSION.CIDPRODU01", " Where CTIPOPRODUCTO=1 and CSTATUSPRODUCTO=1 and CIDPRODUCTO=" & dttEstrucProducto(ipos).Item("cIdProducto"), "S").Trim
                        Else
                            If dttEstrucProducto(ipos).Item("ProductID").ToString.Trim = "PROD-1" Or dttEstrucProducto(ipos).Item("ProductID").ToString.Trim = "PROD-2" Then
                                sCodProducto = ICLSDevuelveDts.DevuelveValor("codgtoext", "tblgextras", "WHERE idgtoext=" & dttEstrucProducto(ipos).Item("ProductID"), "S")
                                snomProd = ICLSDevuelveDts.DevuelveValor("nomgtoext", "tblgextras", "WHERE idgtoext=" & dttEstrucProducto(ipos).Item("ProductID"), "S")
                                scveunidad = ICLSDevuelveDts.DevuelveValor("ItemValue", "tblgextras INNER JOIN engRefCombo ON tblgextras.iunigtoext=engRefCombo.ComboID", "WHERE idgtoext=" & dttEstrucProducto(ipos).Item("ProductID"), "S")
                            Else
                                sCodProducto = ICLSDevuelveDts.DevuelveValor("ProductKey", "orgProduct", "WHERE ProductID=" & dttEstrucProducto(ipos).Item("ProductID"), "S").Trim
                                snomProd = ICLSDevuelveDts.DevuelveValor("ProductName", "orgProduct", "WHERE ProductID=" & dttEstrucProducto(ipos).Item("ProductID"), "S").Trim
                                scveunidad = ICLSDevuelveDts.DevuelveValor("ItemValue", "orgProduct INNER JOIN engRefCombo ON orgProduct.Unit=engRefCombo.ItemValue", "WHERE ProductID=" & dttEstrucProducto(ipos).Item("ProductID"), "S")
                            End If
                            ' This branch has no extra amount column, so the grid gets an empty
                            ' string for it.
                            sImporteExtra = ""
                            sUnidadBase = ICLSDevuelveDts.DevuelveValor("er.ComboID", "engRefCombo er inner join orgProduct op on er.ItemValue = op.Unit", "WHERE op.ProductID=" & dttEstrucProducto(ipos).Item("ProductID"), "S").Trim
                            ' Only products of ProductTypeID 2 that are not discontinued as of the
                            ' server's current date yield a factor.
                            sfact_conv = ICLSDevuelveDts.DevuelveValor("FactConv", "orgProduct LEFT JOIN UNIDAD_CONVERSION ON orgProduct.ProductID=UNIDAD_CONVERSION.CIDPRODU01", " Where ProductTypeID=2 and (DiscontinuedOn is null or DiscontinuedOn > GETDATE()) and ProductID=" & dttEstrucProducto(ipos).Item("ProductID"), "S").Trim
                        End If
                    End If
                    ' Reset on each pass so a value from the previous row cannot carry over.
                    dCantidad = 0
                    ' FACTORBAN is converted to Boolean; a value that cannot convert raises an
                    ' exception, which the Catch below reports, ending the loop with the rows
                    ' added so far.
                    If dttEstrucProducto(ipos).Item("FACTORBAN") Then
                        ' The factor is looked up by the row's uidestruc. Example: DCANTIDAD 2.5
                        ' with factor 4 gives 10. With factor 0, or no factor returned, the
                        ' quantity stays at 2.5.
                        Dim factor As Double = ICLSDevuelveDts.DevuelveValor("FactConv", "unidad_conversion", "where cidprodu01=" & dttEstrucProducto(ipos).Item("uidestruc").ToString.Trim, "I")
                        If factor <> 0 Then
                            dCantidad = CDbl(dttEstrucProducto(ipos).Item("DCANTIDAD")) * factor
                        Else
                            dCantidad = CDbl(dttEstrucProducto(ipos).Item("DCANTIDAD"))
                        End If
                    Else
                        ' Without the flag the quantity is taken unchanged.
                        dCantidad = dttEstrucProducto(ipos).Item("DCANTIDAD")
                    End If

                    ' A second factor, keyed by IDRELSTRUC, does not change the quantity. When it
                    ' is nonzero, it only extends the unit label.
                    Dim factor1 As Double = ICLSDevuelveDts.DevuelveValor("FactConv", "unidad_conversion", "where cidprodu01=" & dttEstrucProducto(ipos).Item("IDRELSTRUC").ToString.Trim, "I")
                    If factor1 <> 0 Then
                        Dim abrevia As String = ""
                        ' Any system other than RalvoTor, including the orgProduct branch, reads
                        ' the abbreviation from admUnidadesMedidaPeso.
                        If OdbConnection.sTipoSistema = "RalvoTor" Then
                            abrevia = ICLSDevuelveDts.DevuelveValor("um.CABREVIA01", "mgw10026 um inner join unidad_conversion uc on uc.uidestruc = um.CIDUNIDAD", "where uc.cidprodu01 = " & dttEstrucProducto(ipos).Item("IDRELSTRUC").ToString.Trim, "S")
                        Else
                            abrevia = ICLSDevuelveDts.DevuelveValor("um.CABREVIATURA", "admUnidadesMedidaPeso um inner join unidad_conversion uc on uc.uidestruc = um.CIDUNIDAD", "where uc.cidprodu01 = " & dttEstrucProducto(ipos).Item("IDRELSTRUC").ToString.Trim, "S")
                        End If
                        ' Example: unit "KG" and abbreviation "PZA" give "KG/PZA".
                        scveunidad = Trim(scveunidad) & "/" & Trim(abrevia)
                    End If
                    ' Values are passed by position, so their order must match the column order of
                    ' grdExplosion. The quantity is formatted with
                    ' OdbConnection.iDecimalesUnidades decimals, a leading zero, a minus sign
                    ' instead of parentheses and no digit grouping; with 2 decimals, 1234.5
                    ' becomes "1234.50".
                    grdExplosion.Rows.Add(dttEstrucProducto(ipos).Item("IDGRUPOESTR"), sCodProducto, snomProd, scveunidad, FormatNumber(dCantidad, OdbConnection.iDecimalesUnidades, TriState.True, TriState.False, TriState.False), _
                    dttEstrucProducto(ipos).Item("IDSTRUCTURA"), dttEstrucProducto(ipos).Item("REFESPECI"), dttEstrucProducto(ipos).Item("iPrincipal"), _
                    dttEstrucProducto(ipos).Item("COSTOPROMEDIO"), dttEstrucProducto(ipos).Item("TIEMPOSTANDAR"), dttEstrucProducto(ipos).Item("iPproceso"), _
                    dttEstrucProducto(ipos).Item("REFERENCIASUGERIDA"), dttEstrucProducto(ipos).Item("TIEMPOPREPARAC"), dttEstrucProducto(ipos).Item("Secuencia"), _
                    dttEstrucProducto(ipos).Item("MERMA"), dttEstrucProducto(ipos).Item("IDALMACEN"), dttEstrucProducto(ipos).Item("OBSERVACIONES"), _
                    sImporteExtra, "0", dttEstrucProducto(ipos).Item("Control"), dttEstrucProducto(ipos).Item("IDRELSTRUC"), sUnidadBase)
                Next
                ' Sorting after the loop makes the grid order follow the Ident column rather than
                ' the order of the source table.
                grdExplosion.Sort(grdExplosion.Columns("Ident"), System.ComponentModel.ListSortDirection.Ascending)
            End If
            ' Reached after the loop completes, whether or not the table had rows.
            ICLSLlenaControl.Mensaje(Mensajes, Mensaje, , 1)
            ICLSLlenaControl.BloqueaControl(Me, 0)
        Catch ex As Exception
            ' Any failure in a lookup, conversion or grid add is shown as its message only. The
            ' controls are then not passed to BloqueaControl.
            MessageBox.Show(ex.Message)
        End Try

    End Sub


#End Region


End Class
End Namespace
