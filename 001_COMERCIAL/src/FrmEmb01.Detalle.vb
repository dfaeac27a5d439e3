' Drives the detail grid of a shipment form. A click on a DgvDetalle row does one of three things,
' chosen by column 0: it expands the row into sub-rows read from log_entregas_parciales, collapses
' those sub-rows, or loads packaging fields and a lot grid for the line. expander inserts sub-rows
' by pushing the rows below it down. contraer removes as many rows as the same table query
' returns, so the two depend on that count matching. Record ids go through enteroSql before they
' are placed into WHERE text.
Namespace COMERCIAL
Partial Public Class FrmEmb01
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sums column 25 of dgvEmbarques over the rows whose column 32 equals column 11 of the current
    ''' detail row and whose column 29 equals column 2 of the current document row. For example, two
    ''' matching rows holding 3 and 4 return 7, and no match returns 0.
    ''' </summary>
    Function buscaCodigo() As Double
        Dim sumaTotal As Double = 0
        ' The bound RowCount - 2 leaves the grid's last row out of the sum.
        For _rensacar As Integer = 0 To dgvEmbarques.RowCount - 2
            Dim codigo As String = DgvDetalle(0, DgvDetalle.CurrentRow.Index).Value
            Dim codigoDgv As String = dgvEmbarques(3, _rensacar).Value
            Dim doctoSelec As String = dgvDocumento(0, dgvDocumento.CurrentRow.Index).Value
            Dim doctoDgv As String = dgvEmbarques(30, _rensacar).Value

            Dim codProducto As String = DgvDetalle(1, DgvDetalle.CurrentRow.Index).Value
            Dim codProductoDgv As String = dgvEmbarques(31, _rensacar).Value
            ' And is not short-circuit, so both late-bound Object comparisons run for every row.
            If DgvDetalle(11, DgvDetalle.CurrentRow.Index).Value = dgvEmbarques(32, _rensacar).Value And _
                        dgvDocumento(2, dgvDocumento.CurrentRow.Index).Value = dgvEmbarques(29, _rensacar).Value Then
                sumaTotal = sumaTotal + dgvEmbarques(25, _rensacar).Value
            End If
        Next
        Return sumaTotal
    End Function

    ''' <summary>
    ''' While partida is 0, the quantity and packaging boxes are reset before dispatching. Otherwise
    ''' the click is refused when txtCantidad is positive.
    ''' </summary>
    Private Sub DgvDetalle_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvDetalle.CellClick
        Try
            If DgvDetalle.RowCount = 0 Then Exit Sub
            IClsLlenaControl.Mensaje(LblInfo, picMsg)
            If partida = 0 Then
                txtCantidad.Text = FormatNumber("0", iDecimal)
                txtFormaEmp.Text = ""
                txtPiezaEmp.Text = FormatNumber("0", iDecimal)
                ' Column 0 carries the expand state: "+" expands, "-" collapses, and any other
                ' value is a leaf row whose details are loaded.
                If DgvDetalle(0, DgvDetalle.CurrentRow.Index).Value = "+" Then
                    ' The document key from column 0 becomes fpedido, and detail column 1 becomes
                    ' idmov. Columns 2, 3 and 6 are copied into the new sub-rows.
                    Me.expander(Trim(dgvDocumento(0, dgvDocumento.CurrentRow.Index).Value), DgvDetalle.CurrentRow.Index, Trim(DgvDetalle(1, DgvDetalle.CurrentRow.Index).Value), Trim(DgvDetalle(2, DgvDetalle.CurrentRow.Index).Value), Trim(DgvDetalle(3, DgvDetalle.CurrentRow.Index).Value), Trim(DgvDetalle(6, DgvDetalle.CurrentRow.Index).Value))
                ElseIf DgvDetalle(0, DgvDetalle.CurrentRow.Index).Value = "-" Then
                    ' Collapse takes its idmov from column 15, where expansion took it from column
                    ' 1.
                    contraer(Trim(dgvDocumento(0, dgvDocumento.CurrentRow.Index).Value), DgvDetalle.CurrentRow.Index, Trim(DgvDetalle(15, DgvDetalle.CurrentRow.Index).Value))
                Else
                    ' Column 22 selects the detail mode passed as pedido. CByte throws on text or
                    ' values above 255, and the Catch below shows that error.
                    Call detalle(Trim(DgvDetalle(26, DgvDetalle.CurrentRow.Index).Value), CByte(DgvDetalle(22, DgvDetalle.CurrentRow.Index).Value), Trim(DgvDetalle(17, DgvDetalle.CurrentRow.Index).Value))
                End If
            Else
                If CDbl(txtCantidad.Text) > 0 Then
                    IClsLlenaControl.Mensaje(LblInfo, picMsg, "No se puede elegir otra partida, la partida debe estar en ceros")
                    picMsg.Focus()
                    ' Moving the current cell back to column 16 of renAnt returns the selection to
                    ' the previous line.
                    DgvDetalle.CurrentCell = DgvDetalle(16, renAnt)
                End If
            End If
        Catch ex As Exception
            ' Errors are only shown to the user; nothing is rethrown, and whatever grid changes
            ' ran before the error remain.
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Removes one row below renglon for each log row matching the pair. With renglon 4 and three
    ''' matches, RemoveAt(5) runs three times and deletes the rows first at 5, 6 and 7.
    ''' </summary>
    Private Sub contraer(ByVal codigo As String, ByVal renglon As Integer, ByVal idDocto As String)
        Try
            Dim dtContraer As DataTable = IClsDevuelveDts.DevuelveDTS("ident,Fechanue,cantidad", "log_entregas_parciales", "WHERE fpedido=" + enteroSql(codigo) + " AND idmov=" + enteroSql(idDocto), 0).Tables(0)
            DgvDetalle.Rows(renglon).Cells(0).Value = "+"
            For i = 0 To dtContraer.Rows.Count - 1
                DgvDetalle.Rows.RemoveAt(renglon + 1)
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub expander(ByVal codigo As String, ByVal renglon As Integer, ByVal idDocto As String, ByVal codprod As String, ByVal descrip As String, ByVal idprod As String)
        Try
            ' Each returned row becomes one sub-row, in the order the query returns them.
            Dim dtExpander As DataTable = IClsDevuelveDts.DevuelveDTS("ident,Fechanue,cantidad,cantidadr", "log_entregas_parciales", "WHERE fpedido=" + enteroSql(codigo) + " AND idmov=" + enteroSql(idDocto), 7).Tables(0)
            Dim totalRen As Integer
            Dim renglonIni As Integer
            ' The row count is taken before rows are added, so the offsets below refer to the old
            ' layout.
            totalRen = DgvDetalle.RowCount
            renglonIni = renglon
            For y = 0 To dtExpander.Rows.Count - 1
                DgvDetalle.Rows.Add()
            Next
            Dim rensAgregados As Integer = dtExpander.Rows.Count
            ' rensAMover counts the rows after the clicked one. renIniCopy starts at totalRen - 2
            ' and each copy targets n rows lower. With totalRen 6, renglon 2 and n 2, rows 4→6,
            ' 3→5 and 2→4 are copied.
            Dim rensAMover = totalRen - (renglonIni + 1)
            Dim renIniCopy As Integer = totalRen - 2
            Dim lesuma As Integer = renIniCopy + rensAgregados

            ' Copying runs from the bottom up, so a row is read before anything overwrites it.
            ' Only the listed columns move, and columns 1 and 19 are blanked on each source row.
            For z = 1 To rensAMover
                DgvDetalle.Rows(lesuma).Cells(7).Value = DgvDetalle.Rows(renIniCopy).Cells(7).Value
                DgvDetalle.Rows(lesuma).Cells(8).Value = DgvDetalle.Rows(renIniCopy).Cells(8).Value
                DgvDetalle.Rows(lesuma).Cells(2).Value = DgvDetalle.Rows(renIniCopy).Cells(2).Value
                DgvDetalle.Rows(lesuma).Cells(3).Value = DgvDetalle.Rows(renIniCopy).Cells(3).Value
                DgvDetalle.Rows(lesuma).Cells(12).Value = DgvDetalle.Rows(renIniCopy).Cells(12).Value
                DgvDetalle.Rows(lesuma).Cells(13).Value = DgvDetalle.Rows(renIniCopy).Cells(13).Value
                DgvDetalle.Rows(lesuma).Cells(14).Value = DgvDetalle.Rows(renIniCopy).Cells(14).Value
                DgvDetalle.Rows(lesuma).Cells(17).Value = DgvDetalle.Rows(renIniCopy).Cells(17).Value
                DgvDetalle.Rows(lesuma).Cells(19).Value = DgvDetalle.Rows(renIniCopy).Cells(19).Value
                DgvDetalle.Rows(lesuma).Cells(20).Value = DgvDetalle.Rows(renIniCopy).Cells(20).Value
                DgvDetalle.Rows(renIniCopy).Cells(1).Value = ""
                DgvDetalle.Rows(renIniCopy).Cells(19).Value = ""
                renIniCopy = renIniCopy - 1
                lesuma = renIniCopy + rensAgregados
            Next
            ' Marking "-" makes the next click on this row collapse it.
            DgvDetalle.Rows(renglon).Cells(0).Value = "-"
            ' Fills the n rows right under renglon with the log's quantity, remaining quantity,
            ' date, ident and the parent's keys. Column 16 is cleared.
            For i = 0 To rensAgregados - 1
                renglon = renglon + 1
                DgvDetalle.Rows(renglon).Cells(16).Value = ""
                ' Column 1 of the current row is read after the shift loop above has run, and that
                ' loop blanks column 1 on each row it copies from.
                DgvDetalle.Rows(renglon).Cells(18).Value = Trim(DgvDetalle(1, DgvDetalle.CurrentRow.Index).Value)
                DgvDetalle.Rows(renglon).Cells(2).Value = codprod
                DgvDetalle.Rows(renglon).Cells(3).Value = descrip
                DgvDetalle.Rows(renglon).Cells(8).Value = dtExpander.Rows(i)("cantidad")
                DgvDetalle.Rows(renglon).Cells(9).Value = dtExpander.Rows(i)("cantidadr")
                ' FormatDateTime with 2 is DateFormat.ShortDate, so only the date part is shown.
                DgvDetalle.Rows(renglon).Cells(11).Value = FormatDateTime(dtExpander.Rows(i)("Fechanue").ToString, 2)
                DgvDetalle.Rows(renglon).Cells(20).Value = idDocto
                DgvDetalle.Rows(renglon).Cells(6).Value = idprod
                DgvDetalle.Rows(renglon).Cells(31).Value = dtExpander.Rows(i)("ident")
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Runs in three stages: a stock check for mode 3, the packaging lookup, and the lot grid,
    ''' which mode 4 filters by a lot pattern.
    ''' </summary>
    Private Sub detalle(ByVal codigop As String, ByVal pedido As Byte, ByVal idprod As String)
        Try
            If pedido = 3 Then
                Dim dtCanSurtida As String = DgvDetalle(13, DgvDetalle.CurrentRow.Index).Value
                ' An empty column 13 skips the check. Otherwise a Cantidadr of 0 for the ident in
                ' column 32 stops the load with a message.
                If (dtCanSurtida <> "") Then
                    Dim canSurtida As Double = CDbl(IClsDevuelveDts.DevuelveValor("Cantidadr", "log_entregas_parciales", "WHERE ident=" & enteroSql(Convert.ToString(DgvDetalle(32, DgvDetalle.CurrentRow.Index).Value)), "S"))
                    If canSurtida = 0 Then
                        IClsLlenaControl.Mensaje(LblInfo, picMsg, "La partida seleccionada ya ha sido embarcada en su totalidad")
                        picMsg.Focus()
                        Exit Sub
                    End If
                End If
            End If

            codigop = codigop.Trim
            Dim datosProd As DataTable
            ' The validar flag of configuration row 15 turns the packaging lookup on. When it is
            ' off, the second set of fields gets a blank form and a piece count of 1.
            If CBool(IClsDevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "WHERE ident=15", "S")) Then
                ' AdminPAQ keeps the same product data in mgw10005, while the other system uses
                ' admProductos with different column names.
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    datosProd = IClsDevuelveDts.DevuelveDTS("Ctextoex01,cimporte01", "mgw10005", "WHERE Ccodigop01='" & codigop.Replace("'", "''") & "'").Tables(0)
                Else
                    datosProd = IClsDevuelveDts.DevuelveDTS("CTEXTOEXTRA1,CIMPORTEEXTRA1", "admProductos", "WHERE CCODIGOPRODUCTO='" & codigop.Replace("'", "''") & "'").Tables(0)
                End If
                ' When several product rows match, each one overwrites the fields, so the last row
                ' wins.
                For y = 0 To datosProd.Rows.Count - 1
                    If pedido = 0 Then
                        txtFormaEmp.Text = datosProd.Rows(y)(0)
                        txtPiezaEmp.Text = FormatNumber(datosProd.Rows(y)(1), iDecimal)
                        ' Suggested quantity is column 11 minus acumuladoProd(); for example, 10
                        ' minus 4 shows 6.
                        txtCantidad.Text = FormatNumber(DgvDetalle(11, DgvDetalle.CurrentRow.Index).Value - acumuladoProd(), iDecimal)
                        ' A zero piece count is shown as 1 and saved as 1 in the product table, so
                        ' later lookups read 1.
                        If CDbl(txtPiezaEmp.Text) = 0 Then
                            txtPiezaEmp.Text = "1"
                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                IClsManttoTablas.operacion("UPDATE MGW10005 SET Cimporte01=1 WHERE Ccodigop01='" & DgvDetalle(2, DgvDetalle.CurrentRow.Index).Value.ToString.Trim.Replace("'", "''") & "'")
                            Else
                                IClsManttoTablas.operacion("UPDATE admProductos SET CIMPORTEEXTRA1=1 WHERE CCODIGOPRODUCTO='" & DgvDetalle(2, DgvDetalle.CurrentRow.Index).Value.ToString.Trim.Replace("'", "''") & "'")
                            End If
                        End If
                    Else
                        txtFormEmp2.Text = datosProd.Rows(y)(0)
                        txtPzaEmp2.Text = FormatNumber(datosProd.Rows(y)(1), iDecimal)
                    End If
                Next
            Else
                txtFormEmp2.Text = ""
                txtPzaEmp2.Text = FormatNumber("1", iDecimal)
            End If

            If pedido = 4 Then
                ' Mode 4 only lists lots whose name contains the clave of concept row 3. After
                ' that, the row matching the detail line is selected and existence is checked
                ' against column 16.
                Dim lote As String = IClsDevuelveDts.DevuelveValor("clave", "tblconceptostk", "WHERE ctipodoc=1000 AND ident=3", "S").Trim
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    dgvLote.DataSource = IClsDevuelveDts.DevuelveDTS("Cunidades,lote,Disponible,Cnombrea01,Mgw10003.cidalmacen", "acumuladolotestk INNER JOIN Mgw10003 ON acumuladolotestk.cidalmacen = Mgw10003.cidalmacen", "WHERE Cidprodu01=" + enteroSql(idprod) + " AND cunidades>0 and lote like '%" + lote.Replace("'", "''") + "%'", 0).Tables(0)
                Else
                    dgvLote.DataSource = IClsDevuelveDts.DevuelveDTS("Cunidades,lote,Disponible,CNOMBREALMACEN as Cnombrea01,M3.cidalmacen", "acumuladolotestk INNER JOIN admAlmacenes M3 ON acumuladolotestk.cidalmacen=M3.cidalmacen", "WHERE Cidprodu01=" + enteroSql(idprod) + " AND cunidades>0 and lote like '%" + lote.Replace("'", "''") + "%'", 0).Tables(0)
                End If
                IClsLlenaControl.TrimDataGridView(dgvLote)
                buscalote(dgvLote)
                checaExistenciasGrid(dgvLote, DgvDetalle(16, DgvDetalle.CurrentRow.Index).Value)
            Else
                ' Other modes list every lot with units above 0 for the product in dtLote2, which
                ' is kept on the form. Existence is checked against txtProducto.
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    dtLote2 = IClsDevuelveDts.DevuelveDTS("Cunidades,lote,Disponible,Cnombrea01,Mgw10003.cidalmacen", "acumuladolotestk INNER JOIN Mgw10003 ON acumuladolotestk.cidalmacen = Mgw10003.cidalmacen", "WHERE Cunidades>0 AND Cidprodu01=" & enteroSql(idprod), 4).Tables(0)
                Else
                    dtLote2 = IClsDevuelveDts.DevuelveDTS("Cunidades,lote,Disponible,CNOMBREALMACEN as Cnombrea01,M3.cidalmacen", "acumuladolotestk INNER JOIN admAlmacenes M3 ON acumuladolotestk.cidalmacen=M3.cidalmacen", "WHERE Cunidades>0 AND Cidprodu01=" & enteroSql(idprod), 2).Tables(0)
                End If
                dgvLote2.DataSource = dtLote2
                IClsLlenaControl.TrimDataGridView(dgvLote2)
                checaExistenciasGrid(dgvLote2, txtProducto.Text)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Selects the first lot row whose column 1 equals column 1 of the current detail row. With no
    ''' match, the current cell stays where it was.
    ''' </summary>
    Private Sub buscalote(ByVal lote As DataGridView)
        For rows As Integer = 0 To lote.RowCount - 2
            If lote(1, rows).Value = DgvDetalle(1, DgvDetalle.CurrentRow.Index).Value Then
                lote.CurrentCell = lote(0, rows)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Turns a trimmed integer string into canonical invariant digits, so " 0042 " gives "42". Text
    ''' that is not an integer, or is out of range, throws before any SQL is built.
    ''' </summary>
    Private Function enteroSql(ByVal valor As String) As String
        Return Long.Parse(Trim(valor), System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

End Class
End Namespace
