' Handles clicks, formatting and scrolling on the production map grid DgvMapa. Each cell's
' background color is compared with the colors of Panel5, Panel6, Panel10 and Panel11 to tell
' order cells from maintenance cells. In detail mode (rdbDetalle checked), a click shows a balloon
' tooltip through msgInstantaneo, built from dtPlanea, the dead-time rows of tiempome, or
' dias_no_laborales for maintenance. Otherwise, a click on an order cell builds a context menu
' with one item per space-separated order, each resolved through buscaOrd and lOrdProd. Scrolling
' keeps dgvFechas aligned, and both clicks and scrolls reset largo, iniA and bandera.
Namespace COMERCIAL
Partial Public Class FrmPln03
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A detail click sets largo to OrdProd and bandera to 1, a scroll sets largo to minus OrdProd
    ''' and bandera to 0, and both set iniA to 0.
    ''' </summary>
    Private largo As Integer
    Private iniA As Integer
    Private bandera As Byte
    ''' <summary>
    ''' Read by buscaOrd: the text before an entry's last comma is a "row,column,token" key, and the
    ''' text after it is appended to the returned OP.
    ''' </summary>
    Private lOrdProd As List(Of String)
    ''' <summary>
    ''' Scanned from index 0 to turno - 1 on a maintenance click; each entry supplies the grid
    ''' column, date and shift used in the dias_no_laborales query.
    ''' </summary>
    Private infoMantto() As mantto
    ''' <summary>
    ''' Holds the balloon tooltip attached to DgvMapa; msgInstantaneo disposes it before creating
    ''' the next one.
    ''' </summary>
    Private preMapa As ToolTip

    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Panel11 As System.Windows.Forms.Panel

    Private Sub DgvMapa_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvMapa.CellClick
        Try
            If rdbDetalle.Checked = True Then
                Dim cHead As String = ""
                Dim cUno As String = ""
                ' In detail mode only the first 20 rows react; clicks lower down show nothing and
                ' leave largo, iniA and bandera unchanged.
                If e.RowIndex < 20 Then
                    If DgvMapa.Rows(e.RowIndex).Cells(e.ColumnIndex).Style.BackColor = Panel6.BackColor Or DgvMapa.Rows(e.RowIndex).Cells(e.ColumnIndex).Style.BackColor = Panel10.BackColor Or DgvMapa.Rows(e.RowIndex).Cells(e.ColumnIndex).Style.BackColor = Panel11.BackColor Then
                        'tiene algo
                        Dim ordP As String = Trim(DgvMapa.CurrentCell.Value)
                        ' The cell holds the order's OP text, and its rows are matched on that
                        ' column. The query runs when the For Each enumerates it.
                        Dim dtDetalle = (From dtWork In dtPlanea Where dtWork("op") = ordP)
                        ' If several rows share the OP, each overwrites cHead and cUno, so the
                        ' last one is shown; with no match, msgInstantaneo gets two empty strings.
                        For Each RsTRow In dtDetalle
                            cHead = "Orden P: " & Trim(RsTRow("orden").ToString) & Trim(RsTRow("Folio").ToString) & "->" & RsTRow("tipodoc").ToString.Trim & IIf(RsTRow("seriedoc").ToString.Trim = "", "", "_" + RsTRow("seriedoc")) & "   Serie: " & Trim(RsTRow("Serie"))
                            ' The progress percentage is ent_prod * 100 / Producir, so 30 of 120
                            ' gives 25.
                            cUno = "Clave:    " & Trim(RsTRow("Ccodigop01").ToString) & vbCr &
                                   "Producto: " & Trim(RsTRow("Cnombrep01").ToString) & vbCr &
                                   "Cliente:  " & Trim(RsTRow("Crazonso01").ToString) & vbCr &
                                   "Orden C:  " & Trim(RsTRow("Ctextoex01").ToString) & vbCr &
                                   "Cantidad: " & Trim(FormatNumber(RsTRow("Producir").ToString, iDecimalesUnidades)) & "     % de Avance:  " & FormatNumber(CDbl(RsTRow("ent_prod") * 100 / CDbl(RsTRow("Producir"))), iDecimalesUnidades) & "%" & vbCr &
                                   "Inicia:   " & Trim(Mid(RsTRow("fInicial").ToString, 1, 11)) & "      Ciclos de Producción:  " & RsTRow("Tinicial").ToString & vbCr &
                                   "Final:    " & Trim(Mid(RsTRow("Ffinal").ToString, 1, 11)) & "      Ciclos de Producción:  " & RsTRow("Tfinal").ToString & vbCr

                            ' Mid is 1-based and IndexOf 0-based, so IndexOf + 2 is the first
                            ' character after the first dash: "10-1" gives "1". Without a dash the
                            ' whole text is kept, and Val turns it into the number matched against
                            ' identpp.
                            Dim posi As String = Mid(ordP, ordP.IndexOf("-") + 2)
                            Dim sDet As String = Nothing

                            Dim rs As DataTable = ICLSdevuelveDts.DevuelveDTS("fecha,horas,Descrip", "tiempome INNER JOIN tblconceptostk ON tiempome.identtc=tblconceptostk.ident",
                                                                             "WHERE identpp=" & Val(posi) & " AND ctipodoc=70 AND clave='PNOP'").Tables(0)

                            For fh = 0 To rs.Rows.Count - 1
                                ' Each line is the first 10 characters of the date, then the hours
                                ' and description, separated by three spaces.
                                sDet += Mid(rs.Rows(fh).Item(0).ToString, 1, 10) + Space(3) + rs.Rows(fh).Item(1).ToString + Space(3) + rs.Rows(fh).Item(2).ToString.Trim() + vbCr
                            Next

                            ' sDet starts as Nothing, which VB compares equal to "", so the
                            ' dead-time block is added only when the query returned rows.
                            If sDet <> "" Then
                                cUno = cUno + vbCr + "------------------------------------------" + vbCr + Space(13) + "<<TIEMPOS MUERTOS>>" + vbCr + sDet
                            End If
                        Next

                        msgInstantaneo(cHead, cUno)
                    Else
                        If DgvMapa.Rows(e.RowIndex).Cells(e.ColumnIndex).Style.BackColor = Panel5.BackColor Then
                            'Mantenimiento
                            For rr As Integer = 0 To turno - 1
                                ' The first maintenance entry whose column matches the clicked
                                ' column is used, and Exit For ends the scan.
                                If e.ColumnIndex = infoMantto(rr).columna Then

                                    Dim Rs As DataTable
                                    ' The date literal depends on the backend: unquoted in braces
                                    ' with a caret for AdminPAQ, otherwise a quoted yyyyMMdd
                                    ' string.
                                    If sTipoSistema = "AdminPAQ" Then
                                        Rs = ICLSdevuelveDts.DevuelveDTS("D.Fecha,D.Maquina,M.nombre,D.Turno,D.concepto", "dias_no_laborales as D INNER JOIN Maquinas as M ON D.Maquina=M.Clave",
                                                                     "WHERE D.Fecha=" & infoMantto(rr).fecha.ToString("{^yyyy/MM/dd}") & " and D.Turno=" & infoMantto(rr).turno).Tables(0)
                                    Else
                                        Rs = ICLSdevuelveDts.DevuelveDTS("D.Fecha,D.Maquina,M.nombre,D.Turno,D.concepto", "dias_no_laborales as D INNER JOIN Maquinas as M ON D.Maquina=M.Clave",
                                                                     "WHERE D.Fecha='" & infoMantto(rr).fecha.ToString("yyyyMMdd") & "' and D.Turno=" & infoMantto(rr).turno).Tables(0)
                                    End If

                                    ' Only the first returned row is read; an empty result makes
                                    ' Rows(0) throw, which ends in the Catch message box.
                                    cHead = "Detalle: " & Rs.Rows(0)(4).ToString.Trim

                                    cUno = "Clave Máquina: " & Rs.Rows(0)(1) & Chr(13) &
                                            "Nombre: " & Rs.Rows(0)(2) & Chr(13) &
                                            "Fecha: " & Rs.Rows(0)(0) & Chr(13) &
                                            "Turno: " & infoMantto(rr).turno

                                    msgInstantaneo(cHead, cUno)
                                    Exit For
                                End If
                            Next
                        End If
                    End If

                    largo = OrdProd
                    iniA = 0
                    bandera = 1
                End If
            Else
                ' In summary mode only Panel6 and Panel11 cells open a menu, and the 20-row limit
                ' does not apply.
                If DgvMapa.Rows(e.RowIndex).Cells(e.ColumnIndex).Style.BackColor = Panel6.BackColor Or DgvMapa.Rows(e.RowIndex).Cells(e.ColumnIndex).Style.BackColor = Panel11.BackColor Then 'PANEL PLANEADO
                    'ORDENES
                    If Me.ContextMenuStrip IsNot Nothing Then Me.ContextMenuStrip.Dispose()
                    Dim cntmenustrip As New ContextMenuStrip
                    Me.ContextMenuStrip = cntmenustrip

                    Dim _dato() = Split(Trim(DgvMapa.CurrentCell.Value), " ")

                    Dim f As Integer
                    Dim cHead As String
                    Dim sDet As String = Nothing
                    Dim datoF As Point
                    Dim dato As Point
                    For f = 0 To _dato.Length - 1

                        sDet = Nothing
                        Dim MenuToolStripMenuItem As New ToolStripMenuItem()
                        Dim nCol As Integer = e.ColumnIndex
                        Dim nRow As Integer = e.RowIndex

                        ' The key joins row, column and token with commas: row 3, column 7 and
                        ' token "10-11" give "3,7,10-11". If buscaOrd finds nothing it returns "",
                        ' which matches no OP and leaves the item's tooltip empty.
                        Dim estrae As String = buscaOrd(nRow & "," & nCol & "," & _dato(f), _dato(f))
                        Dim dtDatosMenu = (From sdtDatosMenu In dtPlanea Where sdtDatosMenu("OP") = estrae)

                        For Each RsTRow In dtDatosMenu

                            ' Unlike the detail header, this one omits the document type, and the
                            ' body below has no progress percentage.
                            cHead = "Orden P: " & Trim(RsTRow("orden").ToString) & Trim(RsTRow("Folio").ToString) & IIf(RsTRow("seriedoc").ToString.Trim = "", "", "_" + RsTRow("seriedoc")) & "   Serie: " & Trim(RsTRow("Serie"))

                            sDet = "Clave:    " & Trim(RsTRow("Ccodigop01").ToString) & vbCr &
                               "Producto: " & Trim(RsTRow("Cnombrep01").ToString) & vbCr &
                               "Cliente:  " & Trim(RsTRow("Crazonso01").ToString) & vbCr &
                               "Orden C:  " & Trim(RsTRow("Ctextoex01").ToString) & vbCr &
                               "Cantidad: " & Trim(FormatNumber(RsTRow("Producir").ToString, iDecimalesUnidades)) & vbCr &
                               "Inicia:   " & Trim(Mid(RsTRow("fInicial").ToString, 1, 11)) & "      Ciclos de Producción:  " & RsTRow("Tinicial").ToString & vbCr &
                               "Final:    " & Trim(Mid(RsTRow("Ffinal").ToString, 1, 11)) & "      Ciclos de Producción:  " & RsTRow("Tfinal").ToString & vbCr

                            ' Applies the same dash rule as the detail branch, but to the OP
                            ' resolved from lOrdProd.
                            Dim posi As String = Mid(estrae, estrae.IndexOf("-") + 2)
                            Dim sTiempos As String = Nothing

                            Dim rs As DataTable = ICLSdevuelveDts.DevuelveDTS("fecha,horas,Descrip", "tiempome INNER JOIN tblconceptostk ON tiempome.identtc=tblconceptostk.ident",
                                                                             "WHERE identpp=" & Val(posi) & " AND ctipodoc=70 AND clave='PNOP'").Tables(0)

                            For fh = 0 To rs.Rows.Count - 1
                                sTiempos += Mid(rs.Rows(fh).Item(0).ToString, 1, 10) + Space(3) + rs.Rows(fh).Item(1).ToString + Space(3) + rs.Rows(fh).Item(2).ToString.Trim() + vbCr
                            Next

                            If sTiempos <> "" Then
                                sDet = sDet + vbCr + "------------------------------------------" + vbCr + Space(13) + "<<TIEMPOS MUERTOS>>" + vbCr + sTiempos
                            End If
                        Next

                        MenuToolStripMenuItem.Text = _dato(f)
                        MenuToolStripMenuItem.ToolTipText = sDet
                        cntmenustrip.Items.Add(MenuToolStripMenuItem)

                    Next
                    ' The point starts 10 pixels above the cursor, is converted to DgvMapa client
                    ' coordinates, then mapped to the screen through the form.
                    datoF = Cursor.Position
                    datoF.Y = datoF.Y - 10
                    dato = DgvMapa.PointToClient(datoF)
                    cntmenustrip.Show(New System.Drawing.Point(Me.PointToScreen(dato)))

                End If
            End If

        Catch s As Exception
            MessageBox.Show(s.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Finds the lOrdProd entry whose key equals sOrdProd and builds the OP from it; the first
    ''' match wins, and no match returns "".
    ''' </summary>
    Private Function buscaOrd(ByRef sOrdProd As String, ByRef sOrdProd2 As String) As String
        Dim estrae As String = ""
        For Each itmOrdProd As String In lOrdProd
            ' LastIndexOf is 0-based, so using it as the Mid length keeps everything before the
            ' last comma.
            Dim orde = Mid(itmOrdProd, 1, itmOrdProd.LastIndexOf(","))
            If sOrdProd = orde.Trim() Then
                ' Keeps the token up to its dash and appends the text after the entry's last
                ' comma (the order's ident). For example, token "10-11" and entry "3,7,10-11,1" give "10-1".
                estrae = Mid(sOrdProd2, 1, sOrdProd2.IndexOf("-") + 1) + Mid(itmOrdProd, itmOrdProd.LastIndexOf(",") + 2)
                Exit For
            End If
        Next
        Return estrae
    End Function

    ''' <summary>
    ''' Replaces the grid's tooltip; the balloon appears whenever the pointer rests on DgvMapa, not
    ''' only on the clicked cell.
    ''' </summary>
    Private Sub msgInstantaneo(ByVal titulo As String, ByVal sText As String)
        If preMapa IsNot Nothing Then preMapa.Dispose()
        Dim pre As New ToolTip
        preMapa = pre
        With pre
            .IsBalloon = True
            .ToolTipIcon = ToolTipIcon.Info
            .ToolTipTitle = titulo
            ' Setting AutomaticDelay also derives the other delays (AutoPopDelay ten times it,
            ' ReshowDelay a fifth), so InitialDelay must follow it to keep its one-second value.
            .AutomaticDelay = 26520
            .InitialDelay = 1000
            .SetToolTip(DgvMapa, sText)
        End With
    End Sub

    ''' <summary>
    ''' Adds hover hints to the same colored cells that CellClick answers in detail mode; in summary
    ''' mode no hint is set.
    ''' </summary>
    Private Sub DgvMapa_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DgvMapa.CellFormatting
        If rdbDetalle.Checked = True Then
            If DgvMapa.Rows(e.RowIndex).Cells(e.ColumnIndex).Style.BackColor = Panel6.BackColor Or DgvMapa.Rows(e.RowIndex).Cells(e.ColumnIndex).Style.BackColor = Panel10.BackColor Or DgvMapa.Rows(e.RowIndex).Cells(e.ColumnIndex).Style.BackColor = Panel11.BackColor Then
                DgvMapa.Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = "Dar click para ver su detalle"
            Else
                If DgvMapa.Rows(e.RowIndex).Cells(e.ColumnIndex).Style.BackColor = Panel5.BackColor Then DgvMapa.Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = "Dar click para ver su detalle" + vbCr + "de mantenimiento"
            End If
        End If
    End Sub

    Private Sub DgvMapa_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles DgvMapa.Scroll
        Try
            ' Copying the offset keeps the dates grid scrolled in step with the map columns.
            dgvFechas.HorizontalScrollingOffset = DgvMapa.HorizontalScrollingOffset
            largo = OrdProd * -1
            iniA = 0
            bandera = 0
        Catch EX As Exception
            MessageBox.Show(EX.Message)
        End Try
    End Sub

End Class
End Namespace
