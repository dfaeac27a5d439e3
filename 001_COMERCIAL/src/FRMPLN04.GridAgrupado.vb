' Builds the detail grid of a grouped order and maps each source order line to its place in the
' grouping. The orders checked in dgvPedidos become the folios list. Their rows, optionally
' limited to a product line taken from a slice of the code, are sorted by code and merged into one
' grid row per code. Each source line gets an agrupaPedido record with origin and destination
' numbers. Opening an existing folio fills PedidosAgrupados and folios, then rebuilds the grid
' into PedidosAgrupadosActualizados, so the two lists can be compared to find lines to add or
' remove.
Imports System.ComponentModel

Namespace COMERCIAL
Partial Public Class FRMPLN04
    Inherits System.Windows.Forms.Form

#Region "Declaraciones"

#Region "objetos"

#End Region

#Region "DataTable's"

#End Region

#Region "Objetos"

#End Region

#Region "Colecciones"

#End Region

#Region "Variables"


#End Region

#Region "Controles"

#End Region

#End Region

#Region "Funciones"

    ''' <summary>
    ''' Rebuilds dgvDetallesNP for a new grouping and fills PedidosAgrupados. Rows come from
    ''' dttDatos when isNewPedido is set, otherwise from dttTodosPedidos. Either way they are
    ''' limited to the folios list, so getFolios must have run first.
    ''' </summary>
    Private Sub agruparEnGridPrueba()
        Dim CodigoAnteriorP As String

        dgvDetallesNP.Rows.Clear()

        CodigoAnteriorP = ""
        Dim drw() As DataRow = Nothing
        ' Destination numbers start at IDP and numIDM. With IDP=100, numIDM=500 and codes A, A, B:
        ' the first A gets document 100 and movement 500. The second A gets document 101 and
        ' movement 500, because the counter is decremented and then incremented. B gets document
        ' 101 and movement 501.
        Dim NoDocumento As Integer = IDP
        Dim NoMovimeeinto As Integer = numIDM

        ' Clone copies only the schema, so dtAux starts empty with dttDatos' columns and receives
        ' the chosen rows through ImportRow.
        Dim dtAux As DataTable = dttDatos.Clone
        If isNewPedido Then
            drw = dttDatos.Select("FOLIO IN(" & getStringFolios() & ")")
            If txtLinea.Text = "" Then
                For Each d As DataRow In drw
                    dtAux.ImportRow(d)
                Next
            Else
                For Each d As DataRow In drw
                    ' When txtLinea has text, a row passes only if the slice of its code that is
                    ' LongLinevalue characters long, starting at one-based position inivalue,
                    ' equals that text. For example, inivalue=3 and LongLinevalue=2 take "07" from
                    ' "AB07X". A code shorter than the slice makes Substring throw.
                    If d.Item("codigop").ToString.Substring(inivalue - 1, LongLinevalue) = txtLinea.Text Then
                        dtAux.ImportRow(d)
                    End If
                Next
            End If
        Else
            drw = dttTodosPedidos.Select("FOLIO IN(" & getStringFolios() & ")")
            If txtLinea.Text = "" Then
                For Each d As DataRow In drw
                    dtAux.ImportRow(d)
                Next
            Else
                For Each d As DataRow In drw
                    If d.Item("codigop").ToString.Substring(inivalue - 1, LongLinevalue) = txtLinea.Text Then
                        dtAux.ImportRow(d)
                    End If
                Next
            End If
        End If
        ' Sorting by CODIGOP puts equal codes next to each other. The merge loop depends on this
        ' because it compares each row only with the one before it; unsorted input would give
        ' several grid rows for one code.
        dtAux.DefaultView.Sort = "CODIGOP"
        dtAux = dtAux.DefaultView.ToTable
        PedidosAgrupados.Clear()
        For Each Renglon As DataRow In dtAux.Rows
            PedidoAgrupado = New agrupaPedido
            ' When a row has the same code as the row before, it is merged into the last grid row
            ' instead of adding a new one. For example, client X with 2 and client Y with 3 give
            ' cell 5 "X(2) / Y(3)", cell 4 the value 5, and a tooltip with one client per line.
            ' CodigoAnteriorP starts empty, so the first row takes the Else branch unless its
            ' trimmed code is blank.
            If CodigoAnteriorP = Renglon.Item("Codigop").Trim Then
                dgvDetallesNP.Rows(dgvDetallesNP.Rows.Count - 1).Cells(5).Value = dgvDetallesNP.Rows(dgvDetallesNP.Rows.Count - 1).Cells(5).Value.ToString & " / " & _
                   Renglon.Item("Cliente").ToString.Trim & "(" & Renglon.Item("U").ToString.Trim & ")"
                dgvDetallesNP.Rows(dgvDetallesNP.Rows.Count - 1).Cells(5).ToolTipText = dgvDetallesNP.Rows(dgvDetallesNP.Rows.Count - 1).Cells(5).ToolTipText & _
                           Renglon.Item("Cliente").ToString.Trim & "(" & Renglon.Item("U").ToString.Trim & ")" & vbCrLf
                ' The quantity text is converted to Double, so fractional units (weights) keep their
                ' fractions; a non-numeric U value throws here.
                dgvDetallesNP.Rows(dgvDetallesNP.Rows.Count - 1).Cells(4).Value = CType(dgvDetallesNP.Rows(dgvDetallesNP.Rows.Count - 1).Cells(4).Value.ToString, Double) + CType(Renglon.Item("U").ToString.Trim, Double).ToString
                PedidoAgrupado.idDocumentoOrigen = Renglon.Item("IDDOC").ToString.Trim
                PedidoAgrupado.idMovimientoOrigen = Renglon.Item("IDM").ToString.Trim
                PedidoAgrupado.IdDocumentoDestino = NoDocumento.ToString
                NoMovimeeinto -= 1
                PedidoAgrupado.idMovimientoDestino = NoMovimeeinto.ToString
            Else
                ' Cells are, in order: IDDOC, IDM, code, name, quantity, client with quantity, and
                ' the delivery date. Other methods read back cells 1 and 6.
                dgvDetallesNP.Rows.Add(Renglon.Item("IDDOC").ToString.Trim, Renglon.Item("IDM").ToString.Trim, Renglon.Item("Codigop").ToString.Trim, Renglon.Item("Nombre").ToString.Trim, Renglon.Item("U").ToString.Trim, Renglon.Item("Cliente").ToString.Trim & "(" & Renglon.Item("U").ToString.Trim & ")", dtpFechaEnt.Value)
                dgvDetallesNP.Rows(dgvDetallesNP.Rows.Count - 1).Cells(5).ToolTipText = Renglon.Item("Cliente").ToString.Trim & "(" & Renglon.Item("U").ToString.Trim & ")" & vbCrLf
                CodigoAnteriorP = Renglon.Item("Codigop").ToString.Trim
                PedidoAgrupado.idDocumentoOrigen = Renglon.Item("IDDOC").ToString.Trim
                PedidoAgrupado.idMovimientoOrigen = Renglon.Item("IDM").ToString.Trim
                PedidoAgrupado.IdDocumentoDestino = NoDocumento.ToString
                PedidoAgrupado.idMovimientoDestino = NoMovimeeinto.ToString
                NoDocumento += 1
            End If
            NoMovimeeinto += 1
            ' Every source row adds one record, whether it was merged or not, so the list has as
            ' many entries as dtAux has rows.
            PedidosAgrupados.Add(PedidoAgrupado)
        Next

    End Sub

    ''' <summary>
    ''' Uses the same selection, sort, merge and numbering as agruparEnGridPrueba, but writes its
    ''' records to PedidosAgrupadosActualizados. PedidosAgrupados stays as the baseline that
    ''' partidasParaAgregar and partidasParaEliminar compare against. Cell 6 is left empty when rows
    ''' are added and is filled afterwards from the database.
    ''' </summary>
    Private Sub agruparEnGridPrueba1()
        Dim CodigoAnteriorP As String

        dgvDetallesNP.Rows.Clear()

        CodigoAnteriorP = ""
        Dim drw() As DataRow = Nothing
        Dim NoDocumento As Integer = IDP
        Dim NoMovimeeinto As Integer = numIDM

        Dim dtAux As DataTable = dttDatos.Clone
        If isNewPedido Then
            drw = dttDatos.Select("FOLIO IN(" & getStringFolios() & ")")
            If txtLinea.Text = "" Then
                For Each d As DataRow In drw
                    dtAux.ImportRow(d)
                Next
            Else
                For Each d As DataRow In drw
                    If d.Item("codigop").ToString.Substring(inivalue - 1, LongLinevalue) = txtLinea.Text Then
                        dtAux.ImportRow(d)
                    End If
                Next
            End If
        Else
            drw = dttTodosPedidos.Select("FOLIO IN(" & getStringFolios() & ")")
            If txtLinea.Text = "" Then
                For Each d As DataRow In drw
                    dtAux.ImportRow(d)
                Next
            Else
                For Each d As DataRow In drw
                    If d.Item("codigop").ToString.Substring(inivalue - 1, LongLinevalue) = txtLinea.Text Then
                        dtAux.ImportRow(d)
                    End If
                Next
            End If
        End If
        dtAux.DefaultView.Sort = "CODIGOP"
        dtAux = dtAux.DefaultView.ToTable
        PedidosAgrupadosActualizados.Clear()
        For Each Renglon As DataRow In dtAux.Rows
            PedidoAgrupadoActualizado = New agrupaPedido
            If CodigoAnteriorP = Renglon.Item("Codigop").Trim Then
                dgvDetallesNP.Rows(dgvDetallesNP.Rows.Count - 1).Cells(5).Value = dgvDetallesNP.Rows(dgvDetallesNP.Rows.Count - 1).Cells(5).Value.ToString & " / " & _
                   Renglon.Item("Cliente").ToString.Trim & "(" & Renglon.Item("U").ToString.Trim & ")"
                dgvDetallesNP.Rows(dgvDetallesNP.Rows.Count - 1).Cells(5).ToolTipText = dgvDetallesNP.Rows(dgvDetallesNP.Rows.Count - 1).Cells(5).ToolTipText & _
                           Renglon.Item("Cliente").ToString.Trim & "(" & Renglon.Item("U").ToString.Trim & ")" & vbCrLf
                dgvDetallesNP.Rows(dgvDetallesNP.Rows.Count - 1).Cells(4).Value = CType(dgvDetallesNP.Rows(dgvDetallesNP.Rows.Count - 1).Cells(4).Value.ToString, Double) + CType(Renglon.Item("U").ToString.Trim, Double).ToString
                PedidoAgrupadoActualizado.idDocumentoOrigen = Renglon.Item("IDDOC").ToString.Trim
                PedidoAgrupadoActualizado.idMovimientoOrigen = Renglon.Item("IDM").ToString.Trim
                PedidoAgrupadoActualizado.IdDocumentoDestino = NoDocumento.ToString
                NoMovimeeinto -= 1
                PedidoAgrupadoActualizado.idMovimientoDestino = NoMovimeeinto.ToString
            Else
                dgvDetallesNP.Rows.Add(Renglon.Item("IDDOC").ToString.Trim, Renglon.Item("IDM").ToString.Trim, Renglon.Item("Codigop").ToString.Trim, Renglon.Item("Nombre").ToString.Trim, Renglon.Item("U").ToString.Trim, Renglon.Item("Cliente").ToString.Trim & "(" & Renglon.Item("U").ToString.Trim & ")")
                dgvDetallesNP.Rows(dgvDetallesNP.Rows.Count - 1).Cells(5).ToolTipText = Renglon.Item("Cliente").ToString.Trim & "(" & Renglon.Item("U").ToString.Trim & ")" & vbCrLf
                CodigoAnteriorP = Renglon.Item("Codigop").ToString.Trim
                PedidoAgrupadoActualizado.idDocumentoOrigen = Renglon.Item("IDDOC").ToString.Trim
                PedidoAgrupadoActualizado.idMovimientoOrigen = Renglon.Item("IDM").ToString.Trim
                PedidoAgrupadoActualizado.IdDocumentoDestino = NoDocumento.ToString
                PedidoAgrupadoActualizado.idMovimientoDestino = NoMovimeeinto.ToString
                NoDocumento += 1
            End If
            NoMovimeeinto += 1
            PedidosAgrupadosActualizados.Add(PedidoAgrupadoActualizado)
            PedidosAgrupados = PedidosAgrupados
        Next

        ' Builds the IN list from the origin movements in PedidosAgrupados, joined with commas;
        ' for example, movements 10 and 11 give "10,11".
        Dim lFoliosAgrupadosCadena As String = ""
        For Each lPedido As agrupaPedido In Me.PedidosAgrupados
            If lFoliosAgrupadosCadena = "" Then
                lFoliosAgrupadosCadena += lPedido.idMovimientoOrigen
            Else
                lFoliosAgrupadosCadena += "," & lPedido.idMovimientoOrigen
            End If
        Next

        Dim drConduce As DataTable

        ' Fetches the distinct ocidmovim values from that list with their cfechaex01. It takes
        ' rows of MGW10010 whose ciddocum02 is 2, joined to TBL00005tk through dcidmovim.
        drConduce = ICLSdevuelveDTS.DevuelveDTS("distinct(ocidmovim), cfechaex01", "MGW10010 M10 INNER JOIN TBL00005tk T5 ON (M10.cidmovim01=T5.dcidmovim)", "WHERE T5.ocidmovim IN (" & lFoliosAgrupadosCadena & ") AND M10.ciddocum02=2", 0).Tables(0)

        ' Each result is matched against cell 1 (IDM) of every grid row. A merged grid row holds
        ' only the IDM of the first line of its code, so it gets a date only when that movement is
        ' returned. Rows with no match keep cell 6 empty, and ValidaFechasGrid lets them pass.
        For Each dr As DataRow In drConduce.Rows
            For Each rw As DataGridViewRow In dgvDetallesNP.Rows

                If rw.Cells(1).Value.ToString.Trim = dr(0).ToString.Trim Then
                    rw.Cells(6).Value = dr("cfechaex01")
                End If
            Next
        Next

    End Sub


    ''' <summary>
    ''' Rebuilds folios from the dgvPedidos rows whose check cell (3) is True, taking each folio
    ''' from cell 0.
    ''' </summary>
    Private Sub getFolios()
        folios.Clear()
        For Each rw As DataGridViewRow In dgvPedidos.Rows
            If rw.Cells(3).Value = CBool(1) Then
                folios.Add(rw.Cells(0).Value.ToString)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Checks every dgvPedidos row whose folio is in folios. Rows not in the list keep their
    ''' current state and are not unchecked.
    ''' </summary>
    Private Sub setFolios()
        For Each rw As DataGridViewRow In dgvPedidos.Rows
            If folios.Contains(rw.Cells(0).Value.ToString) Then
                rw.Cells(3).Value = CBool(1)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Joins folios with commas for the Select filters; for example, "12" and "15" give "12,15".
    ''' The values are inserted without quotes.
    ''' </summary>
    Private Function getStringFolios() As String
        getStringFolios = ""
        Dim vComma As String = ""
        Dim identificador As Integer = 0
        For Each s As String In folios
            If identificador = 0 Then
                vComma = ""
            Else
                vComma = ","
            End If
            getStringFolios += vComma & s
            identificador += 1
        Next
    End Function

    ''' <summary>
    ''' Offers the grouped-order folios for selection. The distinct Codigo, Descripcion and
    ''' Identificador rows of dttPedidosAgrupados are passed to BuscaF3, and the code picked in
    ''' FrmGen002_Busquedas is written to txtFolio, which raises txtFolio_TextChanged. Any exception
    ''' is shown in a message box.
    ''' </summary>
    Private Sub ConsultaFoliosAgrupados()

        Dim dttFoliosAgrupados As New DataTable
        Dim ArrColumnas(2) As String

        ArrColumnas(0) = "Codigo"
        ArrColumnas(1) = "Descripcion"
        ArrColumnas(2) = "Identificador"

        Try

            dttFoliosAgrupados = dttPedidosAgrupados.DefaultView.ToTable(True, ArrColumnas)
            ICLSConfiguraControl.BuscaF3(txtFolio, 2, Temporada, dttFoliosAgrupados)
            txtFolio.Text = Trim(FrmGen002_Busquedas.GCodigo)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub


    Private Sub txtFolio_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFolio.TextChanged
        ' An empty folio is replaced with the next free folio. That assignment raises TextChanged
        ' again, and the second pass takes the new-record branch.
        If txtFolio.Text = "" Then
            txtFolio.Text = iCLSDocumento.getSiguienteFolio("2").Trim
        ElseIf (txtFolio.Text = iCLSDocumento.getSiguienteFolio("2").Trim) Then
            'nuevo registro
            isNewPedido = True
            ' A new grouping starts with both detail grids empty and dgvPedidos bound to an empty
            ' copy of dttPedidos' columns.
            dgvDetalles.Rows.Clear()
            dgvDetallesNP.Rows.Clear()
            dgvPedidos.DataSource = dttPedidos.Clone
            cbSelectTodos.Checked = False
        Else
            'Buscar registro
            isNewPedido = False
            ' An existing folio is loaded in the background. Controls are locked and a message is
            ' shown, Operacion is set to 26 and ExError is cleared before BW starts.
            ' RunWorkerAsync throws if BW is still busy.
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Cargando Información", 24)
            ICLSLlenaControl.BloqueaControl(Me, True)
            Operacion = 26
            ExError = ""
            BW.RunWorkerAsync()
        End If
    End Sub

    ''' <summary>
    ''' Seleccionar when no grouped line (cell 6) is to be delivered after the order's delivery date,
    ''' Deshabilitar otherwise. A line with no date passes.
    ''' </summary>
    Private Function ValidaFechasGrid() As Integer
        For Each fila As DataGridViewRow In dgvDetallesNP.Rows
            ' IsDate skips empty or non-date cells. Only the date parts are compared, so a line
            ' due later on the same day still passes.
            If IsDate(fila.Cells(6).Value) AndAlso CDate(fila.Cells(6).Value).Date > dtpFechaEnt.Value.Date Then
                Return Constantes.Deshabilitar
            End If
        Next
        Return Constantes.Seleccionar
    End Function

    ''' <summary>
    ''' The order lines (origin movements) that the new grouping holds and the opened one did not.
    ''' </summary>
    Private Function partidasParaAgregar() As List(Of String)
        ' Lines are compared by idMovimientoOrigen. For example, an opened grouping of {"10","11"}
        ' and a new one of {"11","12"} give {"12"}.
        Dim antes As List(Of String) = PedidosAgrupados.Select(Function(p) p.idMovimientoOrigen).ToList
        Return PedidosAgrupadosActualizados.Select(Function(p) p.idMovimientoOrigen).Where(Function(m) Not antes.Contains(m)).ToList
    End Function

    ''' <summary>
    ''' The order lines that the opened grouping held and the new one leaves out.
    ''' </summary>
    Private Function partidasParaEliminar() As List(Of String)
        Dim ahora As List(Of String) = PedidosAgrupadosActualizados.Select(Function(p) p.idMovimientoOrigen).ToList
        ' With the same example, the result is {"10"}.
        Return PedidosAgrupados.Select(Function(p) p.idMovimientoOrigen).Where(Function(m) Not ahora.Contains(m)).ToList
    End Function

    ''' <summary>
    ''' Opens the grouped order of txtFolio: its document, the orders it holds (checked) beside the
    ''' ones still pending, and its grouped lines with their dates. A folio that no grouping has, or
    ''' a document that cannot be read, leaves the reason in ExError.
    ''' </summary>
    Private Sub cargaPedidoAgrupado()
        Try
            ' Val turns the folio into a number, so text with no leading digits searches for
            ' CODIGO=0. Each matching row is one line of the grouping.
            Dim filas() As DataRow = dttPedidosAgrupados.Select("CODIGO=" & Val(txtFolio.Text))
            If filas.Length = 0 Then
                ExError = "No existe un pedido agrupado con el folio " & txtFolio.Text
                Exit Sub
            End If
            ' iCLSDocumento is replaced with the type "2" document for this folio and series;
            ' txtFolio_TextChanged calls its getSiguienteFolio.
            iCLSDocumento = New CLSDocumento("2", Val(txtFolio.Text), Txtserie.Text)
            PedidosAgrupados.Clear()
            folios.Clear()
            ' dttTodosPedidos starts as a copy of dttDatos and then receives the grouped rows, so
            ' orders already in the grouping appear beside the other rows. agruparEnGridPrueba1
            ' reads this table when isNewPedido is False.
            dttTodosPedidos = dttDatos.Copy()
            For Each fila As DataRow In filas
                PedidoAgrupado = New agrupaPedido
                PedidoAgrupado.idDocumentoOrigen = fila("IDDOC").ToString.Trim
                PedidoAgrupado.idMovimientoOrigen = fila("IDM").ToString.Trim
                ' Only the origin ids and the destination document (from Identificador) are kept;
                ' idMovimientoDestino is not set for the opened lines.
                PedidoAgrupado.IdDocumentoDestino = fila("Identificador").ToString.Trim
                PedidosAgrupados.Add(PedidoAgrupado)
                dttTodosPedidos.ImportRow(fila)
                ' Each order folio is added to folios once, however many lines it has.
                If Not folios.Contains(fila("folio").ToString.Trim) Then folios.Add(fila("folio").ToString.Trim)
            Next
            ' Gives one row per distinct folio, date and client. AGREGA is True when the folio
            ' belongs to this grouping.
            dttPedidos = dttTodosPedidos.DefaultView.ToTable(True, "FOLIO", "FECHA", "CLIENTE")
            dttPedidos.Columns.Add("AGREGA", System.Type.GetType("System.Boolean"))
            For Each row As DataRow In dttPedidos.Rows
                row("AGREGA") = folios.Contains(row("FOLIO").ToString.Trim)
            Next
            dgvPedidos.DataSource = dttPedidos
            ' With folios and PedidosAgrupados set, this rebuilds the grid and
            ' PedidosAgrupadosActualizados from the same orders. It also fetches the line dates
            ' for the movements in PedidosAgrupados.
            agruparEnGridPrueba1()
        Catch ex As Exception
            ' Errors are not shown here; the message is left in ExError.
            ExError = ex.Message
        End Try
    End Sub

#End Region

End Class
End Namespace
