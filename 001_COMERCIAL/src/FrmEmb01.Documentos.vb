' When a shipment document is clicked, its tracking-state key is shown. The tables that
' LlenarTablas filled are then joined to list in DgvDetalle only the order lines that still have
' units left to ship. Each line's pending amount is its ordered units minus the sum recorded in
' Mov_embarque for the same guide number and movement. DgvDetalle_CellClick later reads the rows
' built here, using the "+" marker in column 0 and the ids in columns 7 and 8. Typing in txtBusca
' filters dtEmbarque and rebinds dgvDocumento with the result.
Imports COMPONENTE.clases.clases_general

Namespace COMERCIAL
Partial Public Class FrmEmb01
    Inherits System.Windows.Forms.Form

    Private Sub dgvDocumento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvDocumento.Click
        Dim numeroGuia As String
        Try
            With Me
                Dim i, j As Integer
                Dim folio, Unidades, consecutivo As String
                Dim cantidad As Double

                Call IClsLlenaControl.Mensaje(.LblInfo, .picMsg, "", 3)
                ' The key comes from the tblconceptostk row of type 10 whose ident equals the
                ' document's Seguimiento state. The document number in column 0 goes into the SQL
                ' text unchanged.
                .Label23.Text = IClsDevuelveDts.DevuelveValor("E.Clave", "tblconceptostk as E INNER JOIN seguimiento as S ON E.Ident=S.Estado", "WHERE S.Cfolio =" & .dgvDocumento.Item(0, .dgvDocumento.CurrentRow.Index).Value & " AND E.ctipodoc=10", "S").Trim

                ' A nonzero partida means a line is being worked on, so choosing another document
                ' is refused with the message at the end.
                If Me.partida = 0 Then

                    ' When bandera is 1 or less, nothing below runs. The grid then keeps its
                    ' previous lines.
                    If bandera > 1 Then

                        Dim nombreDireccion As String = Trim(CType(.dgvDocumento.Item(12, .dgvDocumento.CurrentRow.Index).Value, String))

                        ' Addresses are matched by trimmed street name against column 12 of the
                        ' selected document.
                        Dim query = From direccion In dtDirecion Where direccion.Field(Of String)("Cnombrec01").Trim = nombreDireccion Select Cnombrec01 = direccion.Field(Of Object)("Cnombrec01"), Ccolonia = direccion.Field(Of Object)("Ccolonia"), Ccodigop01 = direccion.Field(Of Object)("Ccodigop01"), Ctelefono1 = direccion.Field(Of Object)("Ctelefono1"), Cestado = direccion.Field(Of Object)("Cestado"), cciudad = direccion.Field(Of Object)("cciudad"), Cpais = direccion.Field(Of Object)("Cpais")
                        ' If several addresses match, the last one sets dirEnv. With no match,
                        ' dirEnv keeps its previous value.
                        For Each znc In query
                            dirEnv = Trim(znc.Cnombrec01.ToString) & Chr(13) & Trim(znc.Ccolonia.ToString) & Chr(13) & Trim(znc.Ccodigop01.ToString) & Chr(13) & Trim(znc.Ctelefono1.ToString) & Chr(13) & Trim(znc.Cestado.ToString) & Chr(13) & Trim(znc.cciudad.ToString) & Chr(13) & Trim(znc.Cpais.ToString)
                        Next

                        numeroGuia = Trim(CType(.dgvDocumento.Item(18, .dgvDocumento.CurrentRow.Index).Value, String))
                        Dim folioPedido As String = .dgvDocumento.Item(1, .dgvDocumento.CurrentRow.Index).Value.ToString.Trim

                        ' Movements are joined to their products by product id and kept only for
                        ' the selected guide number and folio, in movement-id order.
                        Dim Documentos = From pedido In dtDocumento
                                         Join producto In dtProducto On pedido("CIDPRODU01") Equals producto("CIDPRODU01")
                                         Where pedido.Field(Of String)("CNUMEROG01") = numeroGuia _
                                             AndAlso pedido.Field(Of String)("Cfolio") = folioPedido
                                         Order By pedido("cidmovim01") Ascending

                        ' i counts the rows actually added to DgvDetalle. j counts every movement,
                        ' including skipped ones, so the line numbers in the folio keep gaps for
                        ' lines already shipped.
                        i = 0
                        Me.DgvDetalle.Rows.Clear()

                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            ' Rebinds the lot grid with the same columns that detalle uses,
                            ' filtered on product id 0.
                            Me.dgvLote.DataSource = Me.IClsDevuelveDts.DevuelveDTS("Cunidades,lote,Disponible,Cnombrea01,Mgw10003.cidalmacen", "acumuladolotestk INNER JOIN Mgw10003 ON acumuladolotestk.cidalmacen = Mgw10003.cidalmacen", "WHERE Cidprodu01=0", 3).Tables(0)
                        Else
                            Me.dgvLote.DataSource = Me.IClsDevuelveDts.DevuelveDTS("Cunidades,lote,Disponible,CNOMBREALMACEN as Cnombrea01,M3.cidalmacen", "acumuladolotestk INNER JOIN admAlmacenes M3 ON acumuladolotestk.cidalmacen = M3.cidalmacen", "WHERE Cidprodu01=0", 3).Tables(0)
                        End If

                        j = 1

                        For Each pedido In Documentos
                            consecutivo = pedido.pedido("Cidmovim01").ToString          'Obtener el movimiento (pedido) a embarcar.

                            Unidades = IClsDevuelveDts.DevuelveValor("sum(cantidad) as totalEmb", "Mov_embarque", "WHERE pedido =" & numeroGuia & " AND movorigen = " & consecutivo, "S") 'Obtener las unidades embarcadas de partidas.
                            ' A guide with no shipments yields an empty or "NULL" sum, which
                            ' counts as 0 shipped.
                            If Unidades = "" Or Unidades = "NULL" Then Unidades = 0

                            cantidad = CType(pedido.pedido("Cunidades").ToString, Double)  'Obtener las unidades pedidas para partidas.
                            ' Example: 10 units ordered with 4 already shipped leaves 6 pending.
                            ' The strings are converted to numbers for the subtraction.
                            Unidades = (pedido.pedido("Cunidades").ToString) - (Unidades) 'Restar unidades pedidas - enviadas que el resultado sean las pendientes de embarque actual.

                            ' The counter is padded to two digits: j = 3 gives letra & "03", and j
                            ' = 12 gives letra & "12".
                            If j < 10 Then
                                folio = letra & "0" & Trim(Str(j))
                            Else
                                folio = letra & Trim(Str(j))
                            End If

                            ' A line with 0 or fewer pending units is skipped, but it still
                            ' advances j.
                            If CType(Unidades, Double) > 0 Then                             'Filtra solo partidas que se pueden embarcar

                                folio = folio & "->" & pedido.pedido("tipodoc").ToString

                                Me.DgvDetalle.Rows.Add()

                                ' A Cimporte02 of "1" marks the line as expandable, so a later
                                ' click on it lists its partial deliveries.
                                If pedido.pedido("Cimporte02").ToString = "1" Then
                                    Me.DgvDetalle.Rows.Item(i).Cells(0).Value = "+"
                                Else
                                    Me.DgvDetalle.Rows.Item(i).Cells(0).Value = ""
                                End If

                                ' The line id is the folio, then letra with the two-digit counter,
                                ' "->" and the document type. When the series is not empty, "_"
                                ' and the series are added at the end.
                                If Me.dgvDocumento.Item("cSerie", Me.dgvDocumento.CurrentRow.Index).Value <> "" Then
                                    Me.DgvDetalle.Rows.Item(i).Cells(1).Value = Trim(pedido.pedido("cfolio").ToString) & folio & "_" & Me.dgvDocumento.Item("cSerie", Me.dgvDocumento.CurrentRow.Index).Value
                                Else
                                    Me.DgvDetalle.Rows.Item(i).Cells(1).Value = Trim(pedido.pedido("cfolio").ToString) & folio
                                End If

                                Me.DgvDetalle.Rows.Item(i).Cells(2).Value = Trim(pedido.producto("Ccodigop01").ToString)
                                Me.DgvDetalle.Rows.Item(i).Cells(3).Value = Trim(pedido.producto("Cnombrep01").ToString)
                                Me.DgvDetalle.Rows.Item(i).Cells(4).Value = FormatNumber(Unidades, iDecimal, TriState.False, TriState.False, TriState.False)
                                Me.DgvDetalle.Rows.Item(i).Cells(5).Value = FormatNumber(Trim(pedido.pedido("Cunidades").ToString), Me.iDecimal, TriState.True, TriState.UseDefault, TriState.True)
                                ' Only the first 10 characters of the extra date text are kept.
                                Me.DgvDetalle.Rows.Item(i).Cells(6).Value = Mid(Trim(pedido.pedido("CFECHAEX01").ToString), 1, 10)
                                Me.DgvDetalle.Rows.Item(i).Cells(7).Value = consecutivo
                                Me.DgvDetalle.Rows.Item(i).Cells(8).Value = Trim(pedido.producto("CidProdu01").ToString)

                                i = i + 1

                            End If
                            j = j + 1
                        Next

                        ' An empty grid here means every line is already shipped, because the rows
                        ' were cleared before the loop.
                        If Me.DgvDetalle.RowCount = 0 Then
                            Call IClsLlenaControl.Mensaje(.LblInfo, .picMsg, "El pedido ya fue totalmente embarcado", 2)
                            .picMsg.Focus()
                            Exit Sub
                        End If

                    End If
                Else
                    Call IClsLlenaControl.Mensaje(.LblInfo, .picMsg, "No se puede elegir otra partida debido a que la partida no está en ceros", 6)
                    .picMsg.Focus()
                    Exit Sub
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub dgvDocumento_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvDocumento.SelectionChanged
    End Sub

    Private Sub txtBusca_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBusca.TextChanged
        ' The text is wrapped in * so the Like operator matches it anywhere in the field. An empty
        ' box gives "**", which matches every row. Characters such as ?, # and [ that the user
        ' types still act as Like pattern characters.
        Dim bFiltro As String = "*" & Me.txtBusca.Text & "*"
        Try
            Dim query = From embarque In dtEmbarque Where embarque.Field(Of String)("NUMERO PEDIDO") Like bFiltro Or embarque.Field(Of String)("Direccion Envio") Like bFiltro Or embarque.Field(Of String)("ALMACEN") Like bFiltro
            ' The filtered rows are rebound as a view, so the document grid shows only the
            ' matching shipments.
            Me.dgvDocumento.DataSource = query.AsDataView
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
End Namespace
