' Splits the quantities typed per raw material across the production orders that use it, in
' proportion to each order's recorded entry. The accept handler gathers the materials with a
' positive quantity into dgvTotales and queries the planning rows of the orders tied to the
' selected idents. It then fills dgvDistribucion with the rows that have a positive entry, and
' sumatoria accumulates each material's entry total as rows are read. Only after the loop does
' distribucion divide each material's quantity by that total and multiply each row's entry by the
' ratio. Option Compare Text makes the code and system-type comparisons below case-insensitive.
Option Compare Text

Namespace COMERCIAL
Partial Public Class FrmAlm07
    Inherits System.Windows.Forms.Form

#Region "Declaración de variables"
#End Region

#Region "Eventos de botones"

#Region "Menú Lateral"
    Private Sub tsbAceptarMovEnl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAceptarMovEnl.Click
        Try
            ' An empty grid and a zero total are rejected separately, so each case shows its own
            ' message.
            If Me.dgvMateriaPrima.RowCount > 0 Then
                If totalDistribucion() > 0 Then
                    Dim sCodigo As String = Nothing
                    Dim cDocto As String = Nothing
                    Dim dtsTodasFrmlas As New DataTable

                    Me.dgvTotales.Rows.Clear()

                    ' The same rows as totalDistribucion reads: every material of the grid.
                    For i As Integer = 0 To Me.dgvMateriaPrima.RowCount - 1 Step 1
                        ' Rows with zero or negative quantities are left out of both the id list
                        ' and dgvTotales, so they take no part in the distribution.
                        If CDbl(dgvMateriaPrima.Item("cantidadMP", i).Value) > 0 Then
                            ' Parsing the id through CLng before appending means only integer text
                            ' reaches the SQL list. Text that is not numeric throws, and the Catch
                            ' shows the message.
                            sCodigo += CLng(dgvMateriaPrima.Item("idMP", i).Value.ToString.Trim).ToString & ","
                            Me.dgvTotales.Rows.Add(dgvMateriaPrima.Item("codigoMP", i).Value.ToString.Trim, dgvMateriaPrima.Item("nombreMP", i).Value.ToString.Trim, 0, dgvMateriaPrima.Item("cantidadMP", i).Value.ToString.Trim, dgvMateriaPrima.Item("almacenMP", i).Value.ToString.Trim)
                        End If
                    Next

                    ' Removes the trailing comma, for example "12,7," becomes "12,7".
                    sCodigo = sCodigo.Substring(0, sCodigo.Length - 1)
                    Dim sIdents As String = listaEnteros(Me.idents)

                    ' The two branches select the same columns under the same aliases, so the loop
                    ' below reads either result the same way. Only the SQL dialect (IIF versus
                    ' CASE) and the product table differ.
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        dtsTodasFrmlas = iclsDevuelveDts.DevuelveDTS("IIF(pp.seriedoc='',RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)),RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc))) as ordprod" & _
                                                                     ", m5.ccodigop01 as ccodigoproducto" & _
                                                                     ", m5.cnombrep01 as cnombreproducto" & _
                                                                     ", pp.ident" & _
                                                                     ", pp.idprodu01 as cidproducto" & _
                                                                     ", m5.CIDUNIDA01 as cidunidadbase", _
                                                                     "planea_produccion pp inner join mgw10005 m5 on pp.idprodu01=m5.cidprodu01" _
                                                                     , "where IIF(pp.seriedoc='',RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)),RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc))) in (select IIF(pp.seriedoc='',RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)),RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc))) from planea_produccion pp where pp.ident in(" & sIdents & ")) and pp.idprodu01 in(" & sCodigo & ") order by pp.orden" _
                                                                     , 0).Tables(0)
                    Else
                        ' The built order key joins order and folio, then "->" and the document
                        ' type, plus "_" and the series when a series exists. The subquery gathers
                        ' the keys of the selected idents, so every product line of those orders
                        ' is returned, limited to the chosen materials.
                        dtsTodasFrmlas = iclsDevuelveDts.DevuelveDTS("CASE WHEN (pp.seriedoc='' or pp.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)) ELSE RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc)) END as ordprod" & _
                                                                     ", m5.ccodigoproducto" & _
                                                                     ", m5.cnombreproducto" & _
                                                                     ", pp.ident" & _
                                                                     ", pp.idprodu01 as cidproducto" & _
                                                                     ", m5.cidunidadbase", _
                                                                     "planea_produccion pp inner join admProductos m5 on PP.idprodu01=M5.CIDPRODUCTO" _
                                                                     , "where CASE WHEN (pp.seriedoc='' or pp.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)) ELSE RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc)) END in (select CASE WHEN (pp.seriedoc='' or pp.seriedoc IS NULL) THEN RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc)) ELSE RTRIM(LTRIM(STR(pp.orden)+pp.folio))+'->'+RTRIM(LTRIM(pp.tipodoc))+'_'+RTRIM(LTRIM(pp.seriedoc)) END from planea_produccion pp where pp.ident in(" & sIdents & ")) and pp.idprodu01 in(" & sCodigo & ") order by pp.orden" _
                                                                     , 0).Tables(0)
                    End If

                    Me.dgvDistribucion.Rows.Clear()
                    For k As Integer = 0 To dtsTodasFrmlas.Rows.Count - 1 Step 1

                        Dim dEntradaProMP As Double = 0
                        ' Each planning row's entry is read in a separate query by its ident.
                        dEntradaProMP = Me.iclsDevuelveDts.DevuelveValor("ent_prod as entrada", "planea_produccion", "WHERE ident=" & dtsTodasFrmlas(k).Item("ident").ToString.Trim, "I")
                        ' Only rows with a positive entry are shown for distribution.
                        If dEntradaProMP > 0 Then
                            Me.dgvDistribucion.Rows.Add(dtsTodasFrmlas(k).Item("ordprod").ToString.Trim _
                                                        , dtsTodasFrmlas(k).Item("ccodigoproducto").ToString.Trim _
                                                        , dtsTodasFrmlas(k).Item("cnombreproducto").ToString.Trim _
                                                        , FormatNumber(dEntradaProMP, OdbConnection.iDecimalesUnidades, TriState.False, TriState.False, TriState.False) _
                                                        , "" _
                                                        , "" _
                                                        , dtsTodasFrmlas(k).Item("ident").ToString.Trim _
                                                        , dtsTodasFrmlas(k).Item("cidproducto").ToString.Trim _
                                                        , dtsTodasFrmlas(k).Item("cidunidadbase").ToString.Trim)
                        End If
                        ' This runs for every returned row, including those not shown, so their
                        ' entry still counts toward the material's total.
                        sumatoria(dtsTodasFrmlas(k).Item("ccodigoproducto").ToString.Trim, dEntradaProMP)
                    Next
                    dgvDistribucion.PerformLayout()
                    ' Must follow the loop, because each ratio divides by the finished
                    ' per-material total.
                    distribucion()

                    Me.PnlRango.Visible = False
                    Me.pnlMenu.Enabled = False
                    Me.grbDocto.Enabled = True
                    Me.grbProrra.Enabled = True
                    ' Clearing the materials grid happens last, because the loop above still reads
                    ' its rows.
                    Me.dgvMateriaPrima.Rows.Clear()
                Else
                    MsgBox("No se ha introducido cantidades para su distribución", vbCritical)
                End If
            Else
                MsgBox("No se han generado filtros para la distribución", vbCritical)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#End Region

#End Region

#Region "Funciones y subrutinas"
    ''' <summary>
    ''' Adds the entry to the first dgvTotales row with a matching code and rewrites it. An
    ''' unmatched code changes nothing.
    ''' </summary>
    Private Sub sumatoria(ByVal sCodigo As String, ByVal dCantidad As Double)
        For k As Integer = 0 To Me.dgvTotales.RowCount - 1 Step 1
            If dgvTotales.Item("codigoTotMp", k).Value.ToString.Trim = sCodigo Then
                ' Formatting without group separators or parentheses keeps the text readable by
                ' CDbl on the next call and in distribucion.
                dgvTotales.Item("entradaTotMP", k).Value = FormatNumber(CDbl(dgvTotales.Item("entradaTotMP", k).Value) + dCantidad, OdbConnection.iDecimalesUnidades, TriState.False, TriState.False, TriState.False)
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Example: a material with quantity 50 and entries of 30 and 70 has a total of 100 and a ratio
    ''' of 0.5, so its rows get 15 and 35.
    ''' </summary>
    Private Sub distribucion()
        For k As Integer = 0 To Me.dgvDistribucion.RowCount - 1 Step 1
            Dim dPorcentaje As Double = 0
            Dim sAlmacenTot As String = Nothing
            For y As Integer = 0 To Me.dgvTotales.RowCount - 1 Step 1
                If Me.dgvTotales.Item("codigoTotMp", y).Value.ToString.Trim = dgvDistribucion.Item("codigoProMP", k).Value.ToString.Trim Then
                    ' The ratio is the quantity to distribute over all entries of that material,
                    ' so the rows of one material add up to its quantity, apart from rounding.
                    dPorcentaje = CDbl(Me.dgvTotales.Item("cantidadTotMP", y).Value) / CDbl(Me.dgvTotales.Item("entradaTotMP", y).Value)
                    sAlmacenTot = Me.dgvTotales.Item("almacenTotMP", y).Value.ToString.Trim
                    Exit For
                End If
            Next
            ' A row whose code has no total keeps a ratio of 0 and receives 0 and no warehouse.
            dgvDistribucion.Item("cantidadProMP", k).Value = FormatNumber(dgvDistribucion.Item("entradaProMP", k).Value * dPorcentaje, OdbConnection.iDecimalesUnidades, TriState.False, TriState.False, TriState.False)
            dgvDistribucion.Item("almacenProMP", k).Value = sAlmacenTot
        Next
    End Sub
    ''' <summary>
    ''' Normalises a comma list of integers, for example " 12, 7" becomes "12,7". An empty piece or
    ''' non-numeric text makes CLng throw.
    ''' </summary>
    Private Function listaEnteros(ByVal sLista As String) As String
        Dim aPartes() As String = sLista.Split(","c)
        For i As Integer = 0 To aPartes.Length - 1 Step 1
            aPartes(i) = CLng(aPartes(i).Trim).ToString
        Next
        Return String.Join(",", aPartes)
    End Function
    ''' <summary>
    ''' Sums every row, negatives included, so the caller's check is on the net amount.
    ''' </summary>
    Private Function totalDistribucion() As Double
        Dim dTotal As Double = 0
        For k As Integer = 0 To Me.dgvMateriaPrima.RowCount - 1 Step 1
            dTotal += CDbl(dgvMateriaPrima.Item("cantidadMP", k).Value)
        Next
        Return dTotal
    End Function
#End Region

End Class
End Namespace
