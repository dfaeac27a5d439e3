' Code-behind for a production-order form that loads an order's bill of materials into a tree grid
' and can write a product's computed cost back as its standard cost. Picking an order and building
' the tree starts in obtenProducto. It fills the header text boxes from the first root row and
' then calls recursiveHijo to add nested child rows. Every query and update picks its table and
' column names by OdbConnection.sTipoSistema. Both tree builders share the iTotalNodos counter and
' the order text in CmbOrdPro.
Namespace COMERCIAL
Partial Public Class FrmCos01
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes txtCostoProd into the product's standard-cost column. It does so only when a product
    ''' code is present, a nonzero cost exists and the product's stored costing method equals "7".
    ''' Otherwise it shows one of two messages in LblInfo and moves focus to picMensajes.
    ''' </summary>
    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles tsbAfecta.Click
        Dim dEstadarp As Double
        Dim sMetodoCos As String
        ' The cost text is compared against 0 by VB's implicit conversion, so a nonnumeric cost
        ' raises a conversion error here.
        If txtCodigoP.Text <> "" AndAlso txtCostoProd.Text <> "" AndAlso txtCostoProd.Text <> 0 Then
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' Single quotes are doubled so a product code with an apostrophe stays inside the
                ' SQL string literal.
                sMetodoCos = ICLSdevuelveDts.DevuelveValor("Cmetodoc01", "Mgw10005", "Where Ccodigop01='" & Replace(txtCodigoP.Text, "'", "''") & "'", "S").Trim
            Else
                sMetodoCos = ICLSdevuelveDts.DevuelveValor("CMETODOCOSTEO", "admProductos", "Where CCODIGOPRODUCTO='" & Replace(txtCodigoP.Text, "'", "''") & "'", "S").Trim
            End If

            If sMetodoCos = "7" Then
                dEstadarp = txtCostoProd.Text
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ' Formatting with the invariant culture keeps a period as the decimal
                    ' separator in the SQL text. Under a comma-decimal locale, 12,5 would
                    ' otherwise split into two values.
                    Me.IClsManttoTablas.operacion("UPDATE mgw10005 SET Ccostoes01=" & dEstadarp.ToString(System.Globalization.CultureInfo.InvariantCulture) & " WHERE Ccodigop01='" & Replace(txtCodigoP.Text, "'", "''") & "'")
                Else
                    Me.IClsManttoTablas.operacion("UPDATE admProductos SET CCOSTOESTANDAR=" & dEstadarp.ToString(System.Globalization.CultureInfo.InvariantCulture) & " WHERE CCODIGOPRODUCTO='" & Replace(txtCodigoP.Text, "'", "''") & "'")
                End If
            Else
                Me.ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "No tiene configurado el método de costeo estandar... Favor de hacer esa configuración en AdminPaq", 2)
                picMensajes.Focus()
            End If
        Else
            Me.ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "No se ha introducido el código de producto o no se generado el Costo del producto", 3)
            picMensajes.Focus()
        End If
    End Sub

    Private Sub CmbOrdPro_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CmbOrdPro.KeyPress
        ' Enter (character 13) is turned into a Tab keystroke, so pressing Enter in the order
        ' combo moves focus to the next control.
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
        End If

    End Sub
    ''' <summary>
    ''' Rebuilds dtvPlanea for the order typed in CmbOrdPro. Only root rows (Padre = '0') are read
    ''' here; their descendants are added by recursiveHijo. Any exception, such as a failed CInt on
    ''' the product id, is shown in a message box and leaves the tree partly built.
    ''' </summary>
    Private Sub obtenProducto()
        Try
            Dim nodo As New AdvancedDataGridView.TreeGridNode()
            Dim rsProduc As DataTable
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' The order key is trimmed str(orden) joined to trimmed folio, so orden 15 with
                ' folio "A" matches combo text "15A".
                rsProduc = ICLSdevuelveDts.DevuelveDTS("ccodigop01,mgw10005.cnombrep01,Mgw10005.Cidprodu01,Cantidad,Salida_act,Cnombreu01,padre,codigo,seccion,Ident,Seccion", "planea_produccion INNER JOIN Mgw10005 ON planea_produccion.idprodu01 = mgw10005.cidprodu01  INNER JOIN Mgw10026 ON planea_produccion.unidad=Mgw10026.Cidunidad", "WHERE alltrim(str(orden)) + allTRIM(folio) = '" & Replace(Me.CmbOrdPro.Text.Trim, "'", "''") & "' AND Padre='0'", 0).Tables(0)
            Else
                rsProduc = ICLSdevuelveDts.DevuelveDTS("CCODIGOPRODUCTO,M5.CNOMBREPRODUCTO,M5.CIDPRODUCTO,Cantidad,Salida_act,CNOMBREUNIDAD,padre,codigo,seccion,Ident,Seccion", "planea_produccion INNER JOIN admProductos M5 ON planea_produccion.idprodu01=M5.CIDPRODUCTO INNER JOIN admUnidadesMedidaPeso M26 ON planea_produccion.unidad=M26.Cidunidad", "WHERE RTRIM(LTRIM(str(orden)))+RTRIM(LTRIM(folio))='" & Replace(Me.CmbOrdPro.Text.Trim, "'", "''") & "' AND Padre='0'", 48).Tables(0)
            End If

            ' Clearing first keeps a second load from appending to the previous order's tree.
            Me.dtvPlanea.Nodes.Clear()

            Dim sip As String
            sip = Nothing
            Dim fuente As New Font(dtvPlanea.DefaultCellStyle.Font, FontStyle.Bold)
            ' iTotalNodos counts every node added here and in recursiveHijo, so it must be reset
            ' before each rebuild.
            iTotalNodos = 0
            For i As Integer = 0 To (rsProduc.Rows.Count - 1)
                Dim unImporte As String = Nothing
                Dim tUnidadImportada As String = Nothing
                ' Only the first root row fills the header fields for code, name, id, quantity,
                ' output and unit. Later root rows just add tree nodes.
                If i = 0 Then
                    Me.txtCodigoP.Text = rsProduc.Rows(i).Item(0).ToString().Trim
                    Me.txtNombreP.Text = rsProduc.Rows(i).Item(1).ToString().Trim
                    Me.idProd = CInt(rsProduc.Rows(i).Item(2).ToString().Trim)
                    ' txtDecimal supplies the number of decimal places used by FormatNumber.
                    Me.txtCantidad.Text = FormatNumber(rsProduc.Rows(i).Item(3).ToString().Trim, Me.txtDecimal.Text, TriState.False, TriState.UseDefault, TriState.True)
                    Me.txtTotalProd.Text = FormatNumber(rsProduc.Rows(i).Item(4).ToString().Trim, Me.txtDecimal.Text, TriState.True, TriState.True, TriState.True)
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        ' The unit shown in the header is the product's own unit from the product
                        ' table, not the planning row's unit in column 5.
                        Me.TxtUnid.Text = ICLSdevuelveDts.DevuelveValor("Cnombreu01", "mgw10005 INNER JOIN mgw10026 ON mgw10005.cidunida01 = mgw10026.cidunidad", "WHERE Cidprodu01=" & Me.idProd, "S").Trim
                    Else
                        Me.TxtUnid.Text = ICLSdevuelveDts.DevuelveValor("CNOMBREUNIDAD", "admProductos M5 INNER JOIN admUnidadesMedidaPeso M26 ON M5.CIDUNIDADBASE=M26.cidunidad", "WHERE CIDPRODUCTO=" & Me.idProd, "S").Trim
                    End If

                End If

                Dim cod As String = rsProduc.Rows(i).Item(6).ToString().Trim
                ' Column 4 (Salida_act) goes to costo, and the two strings passed with it become
                ' the node's fifth and sixth cells below.
                costo(cod, unImporte, tUnidadImportada, rsProduc.Rows(i).Item(4))

                ' Rows whose column 0 value is below 1 are drawn as highlighted bold rows with
                ' empty quantity, output and cost cells.
                If rsProduc.Rows(i).Item(0) < 1 Then
                    nodo = Me.dtvPlanea.Nodes.Add(rsProduc.Rows(i).Item(0).ToString().Trim, rsProduc.Rows(i).Item(1).ToString().Trim, "", "", "", "")
                    Me.iTotalNodos += 1
                    nodo.DefaultCellStyle.BackColor = Color.LightSteelBlue
                    nodo.DefaultCellStyle.ForeColor = Color.OrangeRed
                    nodo.DefaultCellStyle.Font = fuente
                Else
                    ' Column 3 is shown as is, while column 4 is formatted to txtDecimal places.
                    nodo = Me.dtvPlanea.Nodes.Add(rsProduc.Rows(i).Item(0).ToString().Trim, rsProduc.Rows(i).Item(1).ToString().Trim, rsProduc.Rows(i).Item(3).ToString().Trim, FormatNumber(rsProduc.Rows(i).Item(4).ToString().Trim, Me.txtDecimal.Text, TriState.False, TriState.False, TriState.False), unImporte, tUnidadImportada)
                    Me.iTotalNodos += 1
                End If

                nodo.ImageIndex = 7

                Dim tt As Boolean = nodo.Expand()

                ' Column 8 (seccion) is the key that child rows store in Padre, so it is passed as
                ' the parent for the next level.
                sip = rsProduc.Rows(i).Item(8).ToString().Trim
                recursiveHijo(sip, nodo)
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Adds under nodoP every planning row of the same order whose Padre equals padre. It recurses
    ''' depth-first, running one query per node. Child nodes use image 8 and a strikeout font,
    ''' unlike the bold root rows.
    ''' </summary>
    Private Sub recursiveHijo(ByRef padre As String, ByRef nodoP As AdvancedDataGridView.TreeGridNode)
        Dim nodo As New AdvancedDataGridView.TreeGridNode()
        Dim rsProduc As DataTable
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            rsProduc = ICLSdevuelveDts.DevuelveDTS("ccodigop01,mgw10005.cnombrep01,Mgw10005.Cidprodu01,Cantidad,Salida_act,Cnombreu01,padre,codigo,seccion,Ident,Seccion", "planea_produccion INNER JOIN Mgw10005 ON planea_produccion.idprodu01 = mgw10005.cidprodu01  INNER JOIN Mgw10026 ON planea_produccion.unidad=Mgw10026.Cidunidad", "WHERE alltrim(str(orden)) + allTRIM(folio) = '" & Replace(Me.CmbOrdPro.Text.Trim, "'", "''") & "' AND Padre='" & Replace(padre, "'", "''") & "'", 0).Tables(0)
        Else
            rsProduc = ICLSdevuelveDts.DevuelveDTS("CCODIGOPRODUCTO,M5.CNOMBREPRODUCTO,M5.CIDPRODUCTO,Cantidad,Salida_act,CNOMBREUNIDAD,padre,codigo,seccion,Ident,Seccion", "planea_produccion INNER JOIN admProductos M5 ON planea_produccion.idprodu01 = M5.CIDPRODUCTO INNER JOIN admUnidadesMedidaPeso M26 ON planea_produccion.unidad=M26.Cidunidad", "WHERE RTRIM(LTRIM(str(orden)))+RTRIM(LTRIM(folio))='" & Replace(Me.CmbOrdPro.Text.Trim, "'", "''") & "' AND Padre='" & Replace(padre, "'", "''") & "'", 48).Tables(0)
        End If
        Dim sip As String
        sip = Nothing
        Dim fuente As New Font(dtvPlanea.DefaultCellStyle.Font, FontStyle.Strikeout)
        For j As Integer = 0 To (rsProduc.Rows.Count - 1)
            Dim unaSec As String = rsProduc.Rows(j).Item(8).ToString().Trim
            Dim unImporte As String = Nothing
            Dim tUnidadImportada As String = Nothing

            ' Here the product name in column 1, not column 6, is what goes to costo.
            Dim cod As String = rsProduc.Rows(j).Item(1).ToString().Trim
            costo(cod, unImporte, tUnidadImportada, rsProduc.Rows(j).Item(4))

            If rsProduc.Rows(j).Item(0) < 1 Then
                nodo = nodoP.Nodes.Add(rsProduc.Rows(j).Item(0).ToString().Trim, rsProduc.Rows(j).Item(1).ToString().Trim, "", "", "", "")
                Me.iTotalNodos += 1
                nodo.DefaultCellStyle.BackColor = Color.LightSteelBlue
                nodo.DefaultCellStyle.ForeColor = Color.OrangeRed
                nodo.DefaultCellStyle.Font = fuente
            Else
                ' Unlike the root rows, this output figure is formatted with TriState.True for the
                ' leading-digit argument.
                nodo = nodoP.Nodes.Add(rsProduc.Rows(j).Item(0).ToString().Trim, rsProduc.Rows(j).Item(1).ToString.Trim, rsProduc.Rows(j).Item(3).ToString().Trim, FormatNumber(rsProduc.Rows(j).Item(4).ToString().Trim, Me.txtDecimal.Text, TriState.True, TriState.False, TriState.False), unImporte, tUnidadImportada)
                Me.iTotalNodos += 1
            End If

            nodo.ImageIndex = 8

            nodo.Expand()

            sip = rsProduc.Rows(j).Item(8).ToString().Trim
            ' A row is searched for children only when column 3 is "4", column 9 is "2" or column
            ' 10 is "1". Other rows stay leaves even if child rows reference their seccion.
            If (rsProduc.Rows(j).Item(3).ToString().Trim = "4" Or rsProduc.Rows(j).Item(9).ToString().Trim = "2" Or rsProduc.Rows(j).Item(10).ToString().Trim = "1") Then
                recursiveHijo(sip, nodo)
            End If
        Next
    End Sub
End Class
End Namespace
