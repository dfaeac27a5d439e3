' Product cost analysis screen where the user picks a finished product by typing its code or
' opening a search with F3 or the button, enters a quantity and runs Analizar to roll costs up two
' grids. BbanderaF3 links the key handler to the lost-focus handler so that the direct code lookup
' is skipped while the search is in use. The product tables and columns queried depend on
' OdbConnection.sTipoSistema. Analizar clears grdExplosion, rebuilds resultado, then makes three
' bottom-up passes that add child costs into the rows above them.
Imports System.Data.SqlClient

Namespace COMERCIAL
Partial Public Class FrmIng13


    Inherits System.Windows.Forms.Form

    Private Sub txtCodigoP_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigoP.LostFocus
        Try

            ' BbanderaF3 is 1 only after a key other than F3, so leaving the box after an F3
            ' search (flag 2) does no second lookup.
            If BbanderaF3 = 1 Then
                If Trim(txtCodigoP.Text) <> "" Then
                    If (BbanderaF3 <> 2) Then
                        DevuelveIdProducto()
                        ' An empty name, or the literal text NULL, counts as not found, and the
                        ' name box is cleared; otherwise the message area is reset with style 4.
                        If txtNombreP.Text = "NULL" Or txtNombreP.Text = "" Then
                            Call ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "Registro no encontrado", 1)
                            txtNombreP.Text = ""
                        Else
                            Call ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "", 4)
                        End If
                    End If

                Else

                    ' A blank code also clears the name, but txtIdProd keeps its earlier value.
                    txtNombreP.Text = ""

                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub txtCodigoP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigoP.KeyDown
        If e.KeyCode = Keys.F3 Then
            ' Setting 2 before ConProducto stops the LostFocus lookup that fires when the search
            ' window takes focus.
            BbanderaF3 = 2
            Call ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "", 1)
            ConProducto()
        Else
            BbanderaF3 = 1
        End If
    End Sub
    Private Sub txtCantidad_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCantidad.KeyPress
        ' Only numeric input is accepted, with the decimal count taken from
        ' OdbConnection.iDecimalesUnidades.
        ICLSLlenaControl.numeros(e, txtCantidad, 2, OdbConnection.iDecimalesUnidades)
    End Sub

    Private Sub cmdF3P_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdF3P.Click
        Call ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "", 2)
        ConProducto()
    End Sub
    Private Sub DevuelveIdProducto()
        Dim DTSTemporal As DataSet
        Dim tabla As DataTable
        Dim tablarow As DataRow
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            ' Quotes in the code are doubled so the typed text stays inside the SQL literal, and
            ' only products with status 1 and type 1 are matched.
            DTSTemporal = ICLSDevuelveDts.DevuelveDTS("Cnombrep01, Cidprodu01", "MGW10005", "WHERE Ccodigop01 ='" & Replace(txtCodigoP.Text, "'", "''") & "' and CSTATUSP01=1 AND CTIPOPRO01=1", 0)
        Else
            DTSTemporal = ICLSDevuelveDts.DevuelveDTS("CNOMBREPRODUCTO,CIDPRODUCTO", "admProductos", "WHERE CCODIGOPRODUCTO ='" & Replace(txtCodigoP.Text, "'", "''") & "' and CSTATUSPRODUCTO=1 AND CTIPOPRODUCTO=1", 0)
        End If
        tabla = DTSTemporal.Tables(0)

        ' The test reads as "at least one row". If several rows match, each one overwrites the
        ' boxes, so the last row wins. On a miss only the name is cleared.
        If tabla.Rows.Count < 1 = False Then
            For Each tablarow In tabla.Rows
                txtNombreP.Text = tablarow(0)
                txtIdProd.Text = tablarow(1)
            Next
        Else
            txtNombreP.Text = ""
        End If
    End Sub

    Private Sub ConProducto()
        Try
            limpiar_grid()
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                OdbConnection.GCampo1 = "Ccodigop01"
                OdbConnection.GCampo2 = "Cnombrep01"
                OdbConnection.GCampo3 = "Cidprodu01"
                OdbConnection.Gtabla = "estruc_producto inner join Mgw10005 on estruc_producto.idprodu01=Mgw10005.Cidprodu01"
                ' The condition ends in a dangling "and ", which the shared search completes. Only
                ' products whose structure row has padre='0' are offered.
                OdbConnection.GCondicion = "Where CSTATUSP01=1 AND CTIPOPRO01=1 and padre='0' and "

            ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                OdbConnection.GCampo1 = "CCODIGOPRODUCTO"
                OdbConnection.GCampo2 = "CNOMBREPRODUCTO"
                OdbConnection.GCampo3 = "CIDPRODUCTO"
                OdbConnection.Gtabla = "estruc_producto inner join admProductos on estruc_producto.idprodu01=admProductos.CIDPRODUCTO"
                OdbConnection.GCondicion = "Where CSTATUSPRODUCTO=1 AND CTIPOPRODUCTO=1 and padre='0' and "
            Else
                OdbConnection.GCampo1 = "ProductKey"
                OdbConnection.GCampo2 = "ProductName"
                OdbConnection.GCampo3 = "ProductID"
                OdbConnection.Gtabla = "estruc_producto inner join orgProduct on estruc_producto.idprodu01=orgProduct.ProductID"
                ' Products in this branch are type 2 and not discontinued as of the server's
                ' current date.
                OdbConnection.GCondicion = "Where padre='0' and ProductTypeID=2 AND (DiscontinuedOn is null or DiscontinuedOn > GETDATE()) and "
            End If


            ' The search results come back through FrmGen002_Busquedas' shared fields. A blank
            ' result overwrites code, name and id with blanks.
            ICLSConfiguraControl.BuscaF3(txtCodigoP, 0, 0, Nothing)
            txtCodigoP.Text = Trim(FrmGen002_Busquedas.GCodigo)
            txtNombreP.Text = Trim(FrmGen002_Busquedas.GDescripcion)
            txtIdProd.Text = Trim(FrmGen002_Busquedas.Gidentificador)

        Catch ex As Exception

            MessageBox.Show(ex.Message)

        End Try
    End Sub

    Private Sub tstAnalizar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tstAnalizar.Click
        Try

            limpiar_grid()
            crea_dt()

            If txtCodigoP.Text <> "" And txtCantidad.Text <> "" Then
                Dim d1, d2, d3 As Double
                Dim ctd, hd, sw, idd, iuni As Integer
                Dim fil As Integer
                Dim tabla As DataTable


                'Parte 1

                cargarExplosion()

                d1 = 0
                d2 = 0
                d3 = 0
                fil = grdExplosion.RowCount - 1

                ' The pass runs from the bottom up. A row whose grdProceso is a single space is a
                ' component: it adds its unit cost to d1 and its total to d3. Any other row gets
                ' d1 as its unit cost and d1 times its quantity as its total. d1 is never reset,
                ' so with components of 2 and 3 below a process row of quantity 4, that row shows
                ' 5 and 20.
                For idd = grdExplosion.RowCount - 1 To 0 Step -1
                    If grdExplosion.Item("grdProceso", idd).Value = " " Then
                        d1 = d1 + grdExplosion.Item("cCostoProd", idd).Value
                        d3 = d3 + grdExplosion.Item("cCostoTotal", idd).Value

                    Else

                        grdExplosion.Item("cCostoProd", idd).Value = FormatNumber(d1, iDecimalesUnidades, TriState.False, TriState.True, TriState.False)
                        grdExplosion.Item("cCostoTotal", idd).Value = FormatNumber(d1 * grdExplosion.Item("grdCantidad", idd).Value, iDecimalesUnidades, TriState.True, TriState.True, TriState.True)
                        d2 = d2 + grdExplosion.Item("cCostoTotal", idd).Value
                        grdExplosion.Item("cCostoProd", idd).Style.BackColor = Color.SteelBlue
                    End If

                Next

                ' The label shows the sum of component totals only, so process rows are not
                ' counted twice.
                lblCosto.Text = FormatNumber(d3, iDecimalesUnidades, TriState.False, TriState.False, TriState.True)

                'Part 2
                d1 = 0


                '--------------------pasar info de explosion
                For idd = tgvListaMat.Rows.Count - 1 To 0 Step -1
                    ' Each row is compared with the row above it. While cPadre matches, cCostoTot
                    ' adds into d1. At the first change, the group's sum is written to the upper
                    ' row's cCostoUni. That row is then skipped: idd -= 1 plus the loop step.
                    ' Example: rows 1 and 2 share a parent with costs 2 and 3, so row 0 gets 5.
                    ' Row 0 itself is never summed.
                    ctd = idd - 1
                    If ctd > -1 Then
                        If tgvListaMat.Item("cPadre", idd).Value = tgvListaMat.Item("cPadre", ctd).Value Then

                            d1 = FormatNumber(d1 + tgvListaMat.Item("cCostoTot", idd).Value, iDecimalesUnidades, TriState.UseDefault, TriState.False, TriState.True)
                        Else
                            d1 = FormatNumber(d1 + tgvListaMat.Item("cCostoTot", idd).Value, iDecimalesUnidades, TriState.True, TriState.True, TriState.False)
                            tgvListaMat.Item("cCostoUni", ctd).Value = FormatNumber(d1, iDecimalesUnidades, TriState.True, TriState.True, TriState.True)
                            idd -= 1
                            d1 = 0
                        End If
                    End If
                Next

                'Part3
                hd = 0

                sw = 0

                idd = 0

                iuni = 0

                For idd = tgvListaMat.Rows.Count - 1 To 0 Step -1
                    ' Only rows with a cProce value are rebuilt. Because rows are visited
                    ' bottom-up, a process row reads unit costs that lower process rows have
                    ' already received.
                    If tgvListaMat.Item("cProce", idd).Value <> "" Then
                        sw = idd
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            ' The query lists the codes of the direct components, comp_mt below 3,
                            ' under the product's top-level structure. The key comes from cPadre
                            ' for AdminPAQ and from cCodigo otherwise.
                            tabla = ICLSDevuelveDts.DevuelveDTS("M05.CCODIGOP01", "estruc_producto EP1 inner join estruc_producto EP2 on EP1.codigo=EP2.padre inner join MGW10005 M05 on ep2.idprodu01=M05.CIDPRODU01", "where EP1.idprodu01=" & tgvListaMat.Item("cPadre", idd).Value & " and EP1.padre='0' and EP2.comp_mt<3", 3).Tables(0)
                        Else
                            tabla = ICLSDevuelveDts.DevuelveDTS("M05.CCODIGOPRODUCTO", "estruc_producto EP1 inner join estruc_producto EP2 on EP1.codigo=EP2.padre inner join admProductos M05 on ep2.idprodu01=M05.CIDPRODUCTO", "where EP1.idprodu01=" & tgvListaMat.Item("cCodigo", idd).Value & " and EP1.padre='0' and EP2.comp_mt<3", 1).Tables(0)
                        End If

                        If tabla.Rows.Count > 0 Then

                            d2 = 0
                            For ctd = 0 To tabla.Rows.Count - 1
                                ' The scan runs from the last row up to the first, so every row can match.
                                hd = tgvListaMat.Rows.Count - 1
                                For iuni = hd To 0 Step -1
                                    ' For each component code, the first match found from the
                                    ' bottom has its cCostoUni added once to d2, and the scan
                                    ' stops there.
                                    If tabla(ctd)(0) = tgvListaMat.Item("cCodProd", iuni).Value Then
                                        d2 = d2 + tgvListaMat.Item("cCostoUni", iuni).Value
                                        Exit For
                                    End If
                                Next
                            Next
                            ' The components' sum is added to the cost already present on the row
                            ' from the second pass, not put in its place.
                            tgvListaMat.Item("cCostoUni", sw).Value = FormatNumber(CDbl(tgvListaMat.Item("cCostoUni", sw).Value) + d2, iDecimalesUnidades, TriState.False, TriState.True, TriState.False)
                            d2 = 0

                        End If
                    End If
                Next

            Else
                Call ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "Código y cantidad son necesarios, no debe de estar en blanco", 1)
            End If
        Catch ex As Exception

            MessageBox.Show(ex.Message)

        End Try
    End Sub

    Private Sub crea_dt()
        ' Every call replaces resultado with a new table of nine untyped columns, so earlier rows
        ' are discarded.
        resultado = New DataTable
        resultado.Columns.Add("grdProceso")
        resultado.Columns.Add("GrdCodPadre")
        resultado.Columns.Add("grdCodigo2")
        resultado.Columns.Add("grdNombreP")
        resultado.Columns.Add("grdUnidad")
        resultado.Columns.Add("grdCantidad")
        resultado.Columns.Add("GrdPadre")
        resultado.Columns.Add("cCostoProd")
        resultado.Columns.Add("cCostoTotal")
    End Sub
    Private Sub limpiar_grid()
        ' The current row is removed once for each row counted at the start, which relies on the
        ' grid always having a current row until it is empty.
        If grdExplosion.RowCount > 0 Then
            For i As Integer = 0 To grdExplosion.Rows.Count - 1
                grdExplosion.Rows.Remove(grdExplosion.CurrentRow)
            Next
        End If
    End Sub


End Class
End Namespace
