' Groups customer orders into one stock document and keeps a link table, TBL00005tk, that maps
' each origin document and movement to its destination document and movement. getPedidos lists the
' distinct orders with an AGREGA checkbox, and getDetalles shows the lines of the selected order.
' AgrupaPedidos either builds and saves a new document from dgvDetallesNP and records its links
' through GuardaAgrupacion, or, for an existing document, runs AgregaMovimientos and then
' EliminaMovimientos before updating dates. iCLSDocumento, PedidosAgrupados and ExError are shared
' across these steps, and EliminaAgrupacion undoes a grouping.
Namespace COMERCIAL
Partial Public Class FRMPLN04
    Inherits System.Windows.Forms.Form

    Sub getPedidos()
        Dim columnas() As String = {"FOLIO", "FECHA", "CLIENTE"}
        ' ToTable(True, columnas) keeps only distinct FOLIO/FECHA/CLIENTE combinations, so three
        ' lines of folio 15 with the same date and client become one order row.
        dttPedidos = dttDatos.DefaultView.ToTable(True, columnas)
        dttPedidos.Columns.Add("AGREGA", System.Type.GetType("System.Boolean"))
        Dim row As DataRow
        For Each row In dttPedidos.Rows
            ' Assigning 0 to the Boolean column stores False, so every order starts unchecked.
            row("AGREGA") = 0
        Next
        dgvPedidos.DataSource = dttPedidos
        ICLSLlenaControl.TrimDataGridView(dgvPedidos)
    End Sub
    Sub getDetalles()
        Dim ditemsP() As DataRow
        ' With no order selected, the detail grid is only cleared.
        If dgvPedidos.SelectedRows.Count > 0 Then
            dgvDetalles.Rows.Clear()
            If isNewPedido = True Then
                ' New orders are read from dttDatos, existing ones from dttTodosPedidos, with the
                ' folio in cell 0. The folio is concatenated unquoted, so it must be numeric.
                ditemsP = dttDatos.Select(("folio=" & dgvPedidos.SelectedRows(0).Cells(0).Value))
            Else
                ditemsP = dttTodosPedidos.Select("folio=" & dgvPedidos.SelectedRows(0).Cells(0).Value.ToString)
            End If

            For Each Detall As DataRow In ditemsP
                ' Values fill dgvDetalles by position, so this order must match the grid's
                ' columns; IDDOC supplies both the second and third columns.
                dgvDetalles.Rows.Add(Detall.Item("IDM").ToString.Trim, Detall.Item("IDDOC").ToString.Trim, Detall.Item("IDDOC").ToString.Trim, Detall.Item("Codigop").ToString.Trim, Detall.Item("Nombre").ToString.Trim, Detall.Item("u").ToString.Trim)
            Next
        Else
            dgvDetalles.Rows.Clear()
        End If
        ICLSLlenaControl.TrimDataGridView(dgvDetalles)
    End Sub
    ''' <summary>
    ''' Returns 0 unless grabar or a helper returns otherwise; when CodStock is missing the result
    ''' stays 0 and only ExError signals the problem.
    ''' </summary>
    Private Function AgrupaPedidos() As Int32
        AgrupaPedidos = 0
        ' CodStock is rejected when it is empty or holds the literal text "NULL".
        If CodStock <> "NULL" And CodStock <> "" Then
            If isNewPedido Then
                iCLSDocumento = New CLSDocumento("2", DateTime.Now, CodStock, 1, "(Ninguno)", "", 1)
                For Each mov As DataGridViewRow In dgvDetallesNP.Rows
                    ' Each grid row becomes a detail line: cell 2 is the product code, cell 4 the
                    ' units (converted with CDbl) and cell 6 the date.
                    iCLSDocumento.addDetail(mov.Cells(2).Value.ToString, "(Ninguno)", 1, CDbl(mov.Cells(4).Value.ToString), mov.Cells(6).Value.ToString)
                Next

                Dim listmovs As List(Of CLSMovimiento) = iCLSDocumento.getMovimientos()
                ' If the grid produced no movements, nothing is saved and the result stays 0.
                If listmovs.Count > 0 Then
                    AgrupaPedidos = iCLSDocumento.grabar
                    If AgrupaPedidos = 0 Then
                        For Each PedAgrupado As agrupaPedido In PedidosAgrupados
                            PedAgrupado.IdDocumentoDestino = iCLSDocumento.idDocumento.ToString
                            ' Before this loop idMovimientoDestino holds a position in listmovs,
                            ' not an id; for example "1" picks the second saved movement, whose
                            ' real id then replaces it.
                            PedAgrupado.idMovimientoDestino = listmovs.ElementAt(CInt(PedAgrupado.idMovimientoDestino)).idMovimiento.ToString
                        Next
                        ' Str puts a leading space before a positive number, so Str(25) gives "
                        ' 25", which ends up in the SEGUIMIENTO VALUES list.
                        GuardaAgrupacion(Str(iCLSDocumento.lFolio))
                    Else
                        ExError = iCLSDocumento.getMessage
                    End If
                End If
            Else
                ' Lines are added before any are removed, and dates are updated only when both
                ' steps return 0.
                AgrupaPedidos = AgregaMovimientos()
                If AgrupaPedidos = 0 Then
                    AgrupaPedidos = EliminaMovimientos()
                    If AgrupaPedidos = 0 Then
                        ' The delivery date is written as DATE(year,month,day) from dtpFechaEnt,
                        ' e.g. DATE(2024,3,7), for the whole document.
                        ICLSManttoTablas.operacion("UPDATE MGW10008 SET cfechaen01=DATE(" & (dtpFechaEnt.Value.Year).ToString & "," & (dtpFechaEnt.Value.Month).ToString & "," & dtpFechaEnt.Value.Day.ToString & ") WHERE ciddocum01=" & iCLSDocumento.idDocumento)
                        For Each fila As DataGridViewRow In dgvDetallesNP.Rows
                            ' Each grid row sets the expiry date of its product's line; cell 6
                            ' must hold a DateTime for DirectCast, and the product is found in
                            ' MGW10005 by the code in cell 2 quoted with LiteralTexto.
                            ICLSManttoTablas.operacion("UPDATE MGW10010 SET cfechaex01=DATE(" & (DirectCast(fila.Cells(6).Value, DateTime).Year).ToString & "," & (DirectCast(fila.Cells(6).Value, DateTime).Month).ToString & "," & DirectCast(fila.Cells(6).Value, DateTime).Day.ToString & ") where ciddocum01=" & iCLSDocumento.idDocumento & " AND CIDPRODU01=(SELECT CIDPRODU01 FROM MGW10005 WHERE CCODIGOP01==" & LiteralTexto(fila.Cells(2).Value.ToString) & ")")

                        Next
                    End If
                Else
                    ExError = "Ocurrió un error al grabar los nuevos movimientos."
                End If
            End If
        Else
            ExError = "No hay definido un cliente Stock"
        End If

    End Function
    Private Function AgregaMovimientos() As Int32
        AgregaMovimientos = 0
        Dim fecha As DateTime = DateTime.Now
        Dim listPartidas As List(Of String) = partidasParaAgregar()
        Dim filtroMovimientos As DataTable = New DataTable()
        Dim filtro As String = ""
        ' The movement ids are joined into a comma list for the IN clause, e.g. {"101","205"}
        ' gives "101,205".
        For Each element As String In listPartidas
            If filtro = "" Then
                filtro = filtro & element
            Else
                filtro = filtro & "," & element
            End If
        Next
        If filtro <> "" Then
            filtroMovimientos = ICLSdevuelveDTS.DevuelveDTS("cidmovim01, ciddocum01, M05.ccodigop01, cunidades", "MGW10010 M10 INNER JOIN MGW10005 M05 ON (M05.cidprodu01=M10.cidprodu01)", "WHERE cidmovim01 IN (" & filtro & ")", 2).Tables(0)

            Dim idMovimientoOriginal As String = ""

            ' Origin movements are matched to destination lines by trimmed product code, so one
            ' product gets at most one line in the destination.
            Dim movsDestino As List(Of CLSMovimiento) = iCLSDocumento.getMovimientos()
            For Each row As DataRow In filtroMovimientos.Rows
                idMovimientoOriginal = ""
                Dim unidadesOriginal As Double
                For Each movOriginal As CLSMovimiento In movsDestino
                    If row("ccodigop01").ToString.Trim = movOriginal.lCodProdSer.Trim Then
                        idMovimientoOriginal = movOriginal.idMovimiento
                        unidadesOriginal = movOriginal.lUnidades
                        ' Units are added as Double, so fractional units (weights) are kept.
                        unidadesOriginal += CDbl(row("CUNIDADES").ToString)
                        movOriginal.Update(iCLSDocumento.getLlaveDocumento, "CUNIDADES", unidadesOriginal.ToString)
                        ' A link row records origin document and movement, destination document
                        ' and movement, today's date and the user.
                        Me.ICLSManttoTablas.operacion("INSERT INTO TBL00005tk (ociddocum, ocidmovim,dciddocum, dcidmovim, fecha, usuario) " &
                                                      " VALUES(" & row("ciddocum01").ToString & "," & row("cidmovim01").ToString & "," &
                                                      iCLSDocumento.idDocumento.ToString & "," & movOriginal.idMovimiento & ", DATE(" &
                                                      fecha.Year & "," & fecha.Month & ", " & fecha.Day &
                                                      ")," & usuario & ")")
                        Exit For
                    End If
                Next
                ' With no matching product, a new line is created with the expiry taken from the
                ' grid, and the id that setNewDetail returns is used for the link row.
                If idMovimientoOriginal = "" Then
                    Dim idMovimiento As Integer = iCLSDocumento.setNewDetail(row("ccodigop01").ToString, "(Ninguno)", 1, row("CUNIDADES").ToString, getFechaGrid(row("ccodigop01").ToString))
                    Me.ICLSManttoTablas.operacion("INSERT INTO TBL00005tk (ociddocum, ocidmovim,dciddocum, dcidmovim, fecha, usuario) " &
                                                  " VALUES(" & row("ciddocum01").ToString & "," & row("cidmovim01").ToString & "," &
                                                  iCLSDocumento.idDocumento.ToString & "," & idMovimiento.ToString & ", DATE(" &
                                                  fecha.Year & "," & fecha.Month & ", " & fecha.Day &
                                                  ")," & usuario & ")")

                End If
            Next
        Else
            AgregaMovimientos = 0
        End If

    End Function
    Private Function LiteralTexto(ByVal valor As String) As String
        ' Each single quote is turned into a concatenation with CHR(39), so O'Neil becomes
        ' 'O'+CHR(39)+'Neil'.
        Return "'" & valor.Replace("'", "'+CHR(39)+'") & "'"
    End Function
    Private Function getFechaGrid(ByVal cod As String) As String
        getFechaGrid = ""
        For Each fila As DataGridViewRow In dgvDetallesNP.Rows
            ' Compares against the trimmed code but the untrimmed cell text, takes the first match
            ' and returns "" when no row matches.
            If fila.Cells(2).Value.ToString = cod.Trim Then
                getFechaGrid = fila.Cells(6).Value.ToString
                Exit For
            End If
        Next
    End Function
    Private Function EliminaMovimientos() As Int32
        EliminaMovimientos = 0
        Dim fecha As DateTime = DateTime.Now
        ' Mirrors AgregaMovimientos, but the listed origin movements are subtracted from the
        ' destination lines.
        Dim listPartidas As List(Of String) = partidasParaEliminar()
        Dim filtroMovimientos As DataTable = New DataTable()
        Dim filtro As String = ""
        For Each element As String In listPartidas
            If filtro = "" Then
                filtro = filtro & element
            Else
                filtro = filtro & "," & element
            End If
        Next
        If filtro <> "" Then
            filtroMovimientos = ICLSdevuelveDTS.DevuelveDTS("cidmovim01, ciddocum01, M05.ccodigop01, cunidades", "MGW10010 M10 INNER JOIN MGW10005 M05 ON (M05.cidprodu01=M10.cidprodu01)", "WHERE cidmovim01 IN (" & filtro & ")", 1).Tables(0)

            Dim idMovimientoOriginal As String = ""

            Dim movsDestino As List(Of CLSMovimiento) = iCLSDocumento.getMovimientos()
            For Each row As DataRow In filtroMovimientos.Rows
                idMovimientoOriginal = ""
                For Each movOriginal As CLSMovimiento In movsDestino
                    If row("ccodigop01").ToString.Trim = movOriginal.lCodProdSer.Trim Then
                        idMovimientoOriginal = movOriginal.idMovimiento
                        Dim unidadesOriginal As Double = movOriginal.lUnidades
                        ' The text of CUNIDADES is converted implicitly to Double for the
                        ' subtraction.
                        unidadesOriginal -= row("CUNIDADES").ToString
                        If movOriginal.isEditable Then
                            ' A result below 1 deletes the line instead of updating it, e.g. 3
                            ' minus 2.5 leaves 0.5 and the line is removed.
                            If unidadesOriginal < 1 Then
                                movOriginal.Delete(iCLSDocumento.getLlaveDocumento)
                            Else
                                movOriginal.Update(iCLSDocumento.getLlaveDocumento, "CUNIDADES", unidadesOriginal.ToString)
                            End If
                            ' The link row is removed by origin movement id whether the line was
                            ' updated or deleted.
                            ICLSManttoTablas.operacion("DELETE FROM tbl00005tk WHERE ocidmovim=" & row("cidmovim01").ToString)

                        Else
                            ExError = movOriginal.getMessage
                            ' Returns -1 at once; lines and links already changed for earlier rows
                            ' stay changed.
                            Return -1
                        End If

                        Exit For
                    End If
                Next
                ' An origin movement whose product has no destination line only loses its link
                ' row.
                If idMovimientoOriginal = "" Then
                    Me.ICLSManttoTablas.operacion("DELETE FROM tbl00005tk WHERE ocidmovim=" & row("cidmovim01").ToString)
                End If

            Next
        End If
    End Function
    Private Sub GuardaAgrupacion(ByVal Folio As String)
        Dim fecha As DateTime = DateTime.Now
        ' One link row is written per PedidosAgrupados entry, using the destination ids set in
        ' AgrupaPedidos, so this must run after that loop.
        For Each PedAgrupado As agrupaPedido In PedidosAgrupados
            Me.ICLSManttoTablas.operacion("INSERT INTO TBL00005tk (ociddocum, ocidmovim,dciddocum, dcidmovim, fecha, usuario) " &
                                                      " VALUES(" & PedAgrupado.idDocumentoOrigen & "," & PedAgrupado.idMovimientoOrigen & "," &
                                                      PedAgrupado.IdDocumentoDestino & "," & PedAgrupado.idMovimientoDestino & ", DATE(" &
                                                      fecha.Year & "," & fecha.Month & ", " & fecha.Day &
                                                      ")," & usuario & ")")
        Next
        ' A SEGUIMIENTO row for the folio is added with state 20, 'Planeacion' and the current
        ' date and time.
        Me.ICLSManttoTablas.operacion("INSERT INTO SEGUIMIENTO VALUES(" & Folio & ",20,'Planeacion',.F.,.F.,0, DATETIME(" &
                                      fecha.Year & "," & fecha.Month & "," & fecha.Day & "," & fecha.Hour & "," & fecha.Minute & "," & fecha.Second &
                                      "))")
    End Sub
    ''' <summary>
    ''' Returns True only when the document is removable; link rows for the destination document and
    ''' the state 20 tracking row are deleted before the document itself.
    ''' </summary>
    Private Function EliminaAgrupacion(ByVal Folio As String, ByVal idDocumento As String) As Boolean
        Dim cancelado As Boolean = 0
        If iCLSDocumento.isRemovable = True Then
            Me.ICLSManttoTablas.operacion("DELETE FROM TBL00005tk WHERE dciddocum=" & idDocumento)
            Me.ICLSManttoTablas.operacion("Delete FROM SEGUIMIENTO WHERE ESTADO=20 AND cfolio=" & Folio)
            iCLSDocumento.Delete()
            cancelado = 1
        Else
            ExError = iCLSDocumento.getMessage
        End If
        EliminaAgrupacion = cancelado
    End Function
End Class
End Namespace
