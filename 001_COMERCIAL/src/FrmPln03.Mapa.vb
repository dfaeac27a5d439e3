' Draws a two-week production plan into the DgvMapa grid from the dtPlanea rows whose ident falls
' inside the folio range typed on the form. The first three grid columns hold order, machine and
' mold, and from column 3 on each day takes turno consecutive columns, one per shift. Each planned
' record becomes a coloured run of cells. The grid is then overlaid with non-working shifts for
' the selected turn group and with the maintenance days of each row's machine. The per-cell
' drawing depends on whether rdbDetalle (one column per shift) or rdbGeneral (order numbers listed
' in the cells) is checked. Rows that bucarGrid matches by machine and mold are drawn again on top
' of an existing grid row instead of adding a new one.
Namespace COMERCIAL
    Partial Public Class FrmPln03
        Inherits System.Windows.Forms.Form

        ''' <summary>
        ''' Rebuilds the whole map from scratch on each call. It fills lOrdProd with one entry per
        ''' general-mode cell it writes and fills infoMantto from index 0 with one entry per
        ''' maintenance record found.
        ''' </summary>
        Private Sub llenarMapa()
            Try
                Dim iRow As Integer
                Dim iRowMa As Integer
                Dim iRONtmp As Integer
                Dim CmbAux As Integer
                Dim iColInicio As Integer
                Dim iColumna As Integer
                Dim inLunes As Integer
                Dim iColMarca As Integer
                Dim iColoresMantto As Integer
                Dim fini As Date
                Dim ffin As Date
                Dim strOP As String
                Dim strOrden As String
                Dim iTurnoExc As Integer
                Dim rowMapasOrd1 As IEnumerable
                Dim AuxrowMapa As Object

                With Me

                    ' Round-tripping through the short date string drops the time of day, so
                    ' fInicio is midnight of the picked day and the window runs through fInicio
                    ' plus 13 days.
                    Dim fInicio As Date = Me.dtpMapa.Value.ToShortDateString
                    Dim fFinal As Date = fInicio.AddDays(13)
                    Dim Proceso As String = cmbProceso.SelectedValue.ToString.Trim
                    Dim iTurnoSel As Integer = CmbTurno.SelectedValue.ToString.Trim
                    Dim estado As Byte = 0
                    Dim bdiaAdi As Boolean = False
                    Dim bdiaaDi1Lunes As Boolean = False
                    Dim bBanDiaNoLaboral As Boolean = False

                    ' CInt throws on empty or non-numeric folio text. That happens before the grid
                    ' is cleared, so the Catch shows the message and the previous map stays on
                    ' screen.
                    Dim foliOIni1 As Integer = CInt(txtFolioIniId.Text.Trim)
                    Dim folFin1 As Integer = CInt(txtFolioFinId.Text.Trim)
                    lOrdProd.Clear()

                    ' The query is deferred and only runs in the For Each below. Sorting by
                    ' machine, mold, start date and start shift keeps each machine/mold's records
                    ' in chronological order.
                    If Proceso = "TODOS" Then
                        rowMapasOrd1 = (From mapa In dtPlanea Where mapa.Field(Of Integer)("ident") >= foliOIni1 And
                                        mapa.Field(Of Integer)("ident") <= folFin1
                                          Order By mapa("Maquina") _
                                        , mapa("Molde") _
                                        , mapa("Finicial") _
                                        , mapa("Tinicial"))
                    Else
                        rowMapasOrd1 = (From mapa In dtPlanea Where mapa.Field(Of String)("Proceso") = Proceso And mapa.Field(Of Integer)("ident") >= foliOIni1 And
                                        mapa.Field(Of Integer)("ident") <= folFin1
                                          Order By mapa("Maquina") _
                                        , mapa("Molde") _
                                        , mapa("Finicial") _
                                        , mapa("Tinicial"))
                    End If

                    iRow = 0
                    '--- limpiar mapa de terminadas
                    DgvMapa.Rows.Clear()

                    '---- avanzar d c a lunes 
                    inLunes = 64  '---ahorita 64 
                    ' Weekday with Sunday first gives 1 for Sunday through 7 for Saturday.
                    ' Remapping Sunday to 7 and subtracting one elsewhere yields Monday = 1
                    ' through Sunday = 7.
                    Dim proximoLunes As Integer = Weekday(fInicio, FirstDayOfWeek.Sunday)
                    If proximoLunes = 1 Then
                        proximoLunes = 7
                    Else
                        proximoLunes = proximoLunes - 1 '5 - 1 = 4
                    End If
                    '----
                    Dim proximoLunes1 As Integer = Weekday(fInicio, FirstDayOfWeek.Sunday)
                    If proximoLunes1 = 1 Then
                        proximoLunes1 = 7
                    Else
                        proximoLunes1 = proximoLunes1 - 1
                    End If
                    '-----
                    proximoLunes = 7 - proximoLunes
                    ' 7 minus the Monday-based day is the number of days from fInicio to the first
                    ' Sunday in the window. Times turno plus 3 gives that Sunday's first shift
                    ' column. For example, a Wednesday start with turno 3 gives (7 - 3) * 3 + 3 =
                    ' 15, and Sunday spans columns 15 to 17; a Sunday start gives column 3.
                    proximoLunes = proximoLunes * turno + 3

                    Dim colorFila As Color = Panel6.BackColor
                    Dim iColor As Integer = 0
                    Dim iMinColIni As Integer = 0
                    Dim iMAxColIni As Integer = 0
                    '' ahorita no tiene para colorear las caraturas cuando son saltos de linea
                    Dim turno_exc = ICLSdevuelveDts.DevuelveValor("diacomplet", "tblturnos", "WHERE nombregrup='" & CmbTurno.Text.Trim.Replace("'", "''") & "'", "S").Trim
                    Dim diaadi = ICLSdevuelveDts.DevuelveValor("diaadi", "tblturnos", "WHERE nombregrup='" & CmbTurno.Text.Replace("'", "''") & "'", "S").Trim

                    ' A diacomplet value of 7 sets bdiaAdi, which lets Sunday cells take the row
                    ' colour in the drawing loop. Any other value leaves Sunday cells of matched
                    ' rows uncoloured.
                    If turno_exc = 5 And diaadi = 1 Then
                        bdiaaDi1Lunes = True
                    ElseIf turno_exc = 7 Then
                        bdiaAdi = True
                    End If

                    For Each AuxrowMapa In rowMapasOrd1
                        strOrden = AuxrowMapa.Item("op").ToString
                        iColor = iColor + 1
                        ' Assembly records never look for an existing row, so each one always gets
                        ' a grid row of its own.
                        If AuxrowMapa.item("L_ensamble") = True Then
                            iRONtmp = 0
                        Else
                            iRONtmp = bucarGrid(AuxrowMapa.Item("maquina").ToString, AuxrowMapa.Item("molde").ToString)
                        End If
                        ' Zero means no matching row was found. Otherwise the value minus one is
                        ' used as the row index, and the current iRow is parked in iRowMa until
                        ' the record is drawn.
                        If iRONtmp = 0 Then
                            DgvMapa.Rows.Add()
                            estado = 0
                        Else
                            iRowMa = iRow
                            iRow = iRONtmp - 1
                            estado = 1
                        End If
                        'si estado = 1 buscamos espacios para termiandas
                        If estado = 1 Then
                            ' For a reused row, the Sunday shifts of both weeks are painted with
                            ' Panel3's colour. The second Sunday starts 7 * turno columns later,
                            ' and these two ranges are kept in iMinColIni and iMAxColIni for the
                            ' Sunday test in the drawing loop. Those values persist into later
                            ' records.
                            iColMarca = proximoLunes
                            iMinColIni = proximoLunes
                            iMAxColIni = proximoLunes + (turno * 6 + turno)
                            For i As Integer = 1 To turno
                                DgvMapa.Rows(iRow).Cells(iColMarca).Style.BackColor = Panel3.BackColor
                                DgvMapa.Rows(iRow).Cells(iColMarca + (turno * 6 + turno)).Style.BackColor = Panel3.BackColor
                                iColMarca = iColMarca + 1
                            Next

                        End If

                        ' Only the value left by the last record processed decides whether
                        ' non-working shifts are painted after the loop.
                        bBanDiaNoLaboral = CBool(AuxrowMapa.item("BNOLABORAL").ToString())

                        DgvMapa.Item(0, iRow).Value = AuxrowMapa.Item("op").ToString

                        Dim strMaquina As String = AuxrowMapa.Item("maquina").ToString
                        DgvMapa.Item(1, iRow).Value = AuxrowMapa.Item("maquina").ToString

                        DgvMapa.Item(2, iRow).Value = AuxrowMapa.Item("molde").ToString
                        '' quitar el 2018-04-05 12:00:00 AM 
                        fini = CDate(AuxrowMapa.Item("Finicial").ToString)
                        ffin = CDate(AuxrowMapa.Item("Ffinal").ToString)

                        ' TinicialNew is the zero-based start shift, and tfinalNew is how many
                        ' shifts of the last day remain after the end shift. With turno 3,
                        ' Tinicial 2 and Tfinal 3, these are 1 and 0.
                        Dim TinicialNew As Integer = CInt(AuxrowMapa.Item("Tinicial").ToString) - 1
                        Dim tfinalNew As Integer = turno - CInt(AuxrowMapa.Item("Tfinal").ToString)
                        iTurnoExc = CInt(AuxrowMapa.Item("Turno_ex").ToString)

                        ' The record began before the window, so drawing starts at the first day
                        ' column 3.
                        If fini < fInicio Then
                            If rdbDetalle.Checked() = True Then
                                TinicialNew = 0 'comienza al principio 
                                ' DateDiff with "d" counts calendar days, and the FirstDayOfWeek
                                ' argument does not change that count. Example: turno 3, ffin two
                                ' days after fInicio, Tfinal 2 gives tfinalNew 1, so (2 + 1) * 3 -
                                ' 1 = 8 cells.
                                CmbAux = CInt((DateDiff("d", fInicio, ffin, DayOfWeek:=FirstDayOfWeek.Sunday) + 1) * turno - (tfinalNew + TinicialNew))

                                ' A zero count becomes the shifts up to Tfinal on a single day.
                                If CmbAux = 0 Then
                                    CmbAux = turno - tfinalNew
                                End If

                                iColumna = turno + TinicialNew
                                iColumna = 3
                            Else
                                CmbAux = 1
                                iColumna = 3
                            End If


                        Else
                            If rdbDetalle.Checked() = True Then
                                CmbAux = CInt(DateDiff("d", fini, ffin, DayOfWeek:=FirstDayOfWeek.Monday))
                                ' Shifts covered from the start shift to the end shift. With the
                                ' same day, turno 3, Tinicial 2 and Tfinal 3, the result is 1 * 3
                                ' - (0 + 1) = 2 cells.
                                CmbAux = CInt((DateDiff("d", fini, ffin, DayOfWeek:=FirstDayOfWeek.Monday) + 1) * turno - (tfinalNew + TinicialNew))
                            Else
                                ' In general mode the count is one per calendar day, inclusive of
                                ' both ends.
                                CmbAux = CInt(DateDiff("d", fini, ffin, DayOfWeek:=FirstDayOfWeek.Friday) + 1)
                            End If


                            Dim proximoLunesIni As Integer = Weekday(fini, FirstDayOfWeek.Sunday)
                            If proximoLunesIni = 1 Then
                                proximoLunesIni = 7
                            Else
                                proximoLunesIni = proximoLunesIni - 1
                            End If

                            If rdbGeneral.Checked() = True Then
                                TinicialNew = 0
                            End If
                            ' Day offset times turno plus 3 plus the start shift. For example, a
                            ' start two days after fInicio at shift 2 with turno 3 gives 2 * 3 + 3
                            ' + 1 = 10. In general mode the shift part is zeroed, so the run
                            ' starts on the day's first column.
                            iColInicio = CInt(DateDiff("d", fInicio, fini, DayOfWeek:=FirstDayOfWeek.Saturday) * turno + 3 + TinicialNew)
                            iColumna = (proximoLunesIni - proximoLunes1) * turno + 3
                            iColumna = iColInicio
                        End If

                        ' The column skipped in the drawing loop is inLunes + turno, which is the
                        ' first Sunday column shifted right by iTurnoExc. With proximoLunes 15,
                        ' turno 3 and iTurnoExc 0, inLunes is 12 and column 15 is skipped.
                        inLunes = proximoLunes - turno + iTurnoExc

                        ' If the run already starts past inLunes, the skip target moves a week
                        ' ahead. The net change is + 7 * turno, so 12 becomes 33 and the skipped
                        ' column becomes 36.
                        If iColumna > inLunes Then
                            inLunes = inLunes - iTurnoExc
                            inLunes = inLunes + (turno * 6 + turno + iTurnoExc)

                        End If

                        Dim Cont As Integer = 1
                        ' Every iteration uses up one count, including a skipped column, and the
                        ' run stops early at the grid's last column.
                        For iCelda As Integer = 1 To CmbAux
                            If iColumna < DgvMapa.Columns.Count Then
                                If iColumna <> inLunes + turno Then
                                    If AuxrowMapa.Item("L_ensamble") = True Then
                                        DgvMapa.Rows(iRow).Cells(iColumna).Style.BackColor = Panel10.BackColor
                                        DgvMapa.Rows(iRow).Cells(iColumna).Style.ForeColor = System.Drawing.Color.Transparent
                                        DgvMapa.Rows(iRow).Cells(iColumna).Value = AuxrowMapa.Item("op").ToString
                                    Else
                                        ' On the Sunday shifts remembered from a matched row, the
                                        ' cell is only coloured when the turn group works seven
                                        ' days.
                                        If (iColumna >= iMinColIni And iColumna <= iMinColIni + (turno - 1)) Or (iColumna >= iMAxColIni And iColumna <= iMAxColIni + (turno - 1)) Then
                                            If bdiaAdi Then
                                                DgvMapa.Rows(iRow).Cells(iColumna).Style.BackColor = colorFila
                                            End If

                                        Else
                                            DgvMapa.Rows(iRow).Cells(iColumna).Style.BackColor = colorFila
                                        End If
                                        If rdbDetalle.Checked Then
                                            DgvMapa.Rows(iRow).Cells(iColumna).Style.ForeColor = System.Drawing.Color.Transparent
                                        End If
                                        If rdbGeneral.Checked Then
                                            Dim dig As String = AuxrowMapa.Item("op").ToString.Trim
                                            ' digX is the text after the first hyphen. ordNum
                                            ' keeps everything up to the hyphen plus at most 8
                                            ' following characters, so "AB-12345678X" gives
                                            ' "AB-12345678". Without a hyphen, IndexOf returns -1,
                                            ' so digX is the whole text and ordNum its first 8
                                            ' characters.
                                            Dim digX As String = Mid(dig, dig.IndexOf("-") + 2)

                                            Dim ordNum As String = Mid(dig, 1, dig.IndexOf("-") + 9)
                                            dig = ordNum + AuxrowMapa.Item("Serie").ToString.Trim + " "
                                            ' Text is appended, so every order drawn over the same
                                            ' cell is listed there separated by spaces. Wrapping
                                            ' is turned on afterwards so the list shows on several
                                            ' lines.
                                            DgvMapa.Item(iColumna, iRow).Value = DgvMapa.Item(iColumna, iRow).Value & dig
                                            ' Each entry is "row,column,order+serie,suffix",
                                            ' recording where every order number was written.
                                            lOrdProd.Add(iRow & "," & iColumna & "," & dig.Trim & "," & digX.Trim)
                                        Else
                                            DgvMapa.Rows(iRow).Cells(iColumna).Value = AuxrowMapa.Item("op").ToString
                                        End If
                                        strOP = AuxrowMapa.Item("op").ToString
                                        DgvMapa.DefaultCellStyle.WrapMode = DataGridViewTriState.True
                                    End If
                                Else

                                    ' When iTurnoExc is 1, each hit moves the skip target one
                                    ' column right, until Cont reaches turno. After that, and for
                                    ' any other iTurnoExc, the target jumps 7 * turno columns to
                                    ' the next week's Sunday.
                                    If iTurnoExc = 1 Then
                                        If Cont < turno Then
                                            inLunes = inLunes + 1
                                            Cont = Cont + 1
                                        Else
                                            inLunes = inLunes - iTurnoExc
                                            inLunes = inLunes + (turno * 6 + turno + iTurnoExc)
                                        End If
                                    Else
                                        inLunes = inLunes - iTurnoExc
                                        inLunes = inLunes + (turno * 6 + turno + iTurnoExc)
                                    End If

                                End If

                                iColumna = iColumna + 1

                            Else
                                Exit For
                            End If
                        Next

                        ' Row colours alternate per record processed, not per grid row, so records
                        ' drawn on a reused row also flip the colour.
                        If colorFila = Panel6.BackColor Then
                            colorFila = Panel11.BackColor

                        Else
                            colorFila = Panel6.BackColor

                        End If

                        ' New rows advance the insertion index, and reused rows restore it from
                        ' iRowMa.
                        If iRONtmp = 0 Then
                            iRow = iRow + 1
                        Else
                            iRow = iRowMa
                        End If


                    Next

                    Dim dtFinl As DataTable

                    ' AdminPAQ systems receive dates in a braced yyyy/MM/dd literal, and the
                    ' others receive a quoted yyyyMMdd string. Both queries ask for concept 1 of
                    ' the selected turn group ordered by date and shift.
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then


                        dtFinl = (ICLSdevuelveDts.DevuelveDTS("fecha,turno", "dias_no_laborales", "WHERE fecha BETWEEN" & fInicio.ToString("{^yyyy/MM/dd}") & " and " & fFinal.ToString("{^yyyy/MM/dd}") & " and idtblconce=1 and idtblturno =" & iTurnoSel & " ORDER BY fecha,turno", 0)).Tables(0)

                    Else
                        dtFinl = (ICLSdevuelveDts.DevuelveDTS("fecha,turno", "dias_no_laborales", "WHERE fecha BETWEEN '" & fInicio.ToString("yyyyMMdd") & "' and '" & fFinal.ToString("yyyyMMdd") & "' and idtblconce=1 and idtblturno =" & iTurnoSel & " ORDER BY fecha,turno", 0)).Tables(0)

                    End If
                    If bBanDiaNoLaboral = False Then
                        If dtFinl.Rows.Count > 0 Then
                            Dim finF As Integer = DgvMapa.RowCount - 1
                            For j As Integer = 0 To finF
                                For k As Integer = 0 To dtFinl.Rows.Count - 1
                                    Dim fechaila As Date = dtFinl.Rows(k).Item("fecha")
                                    Dim turnoila As Integer = dtFinl.Rows(k).Item("turno")
                                    Dim DiasaDiferenciar As Integer = DateDiff("d", fInicio, fechaila, DayOfWeek:=FirstDayOfWeek.Sunday)
                                    ' The shift number is 1-based, hence the - 1. For example,
                                    ' with turno 3 and a Friday date two days after a Wednesday
                                    ' fInicio, shift 2 maps to 2 * 3 + 3 - 1 + 2 = 10. That same
                                    ' column is painted on every grid row.
                                    DiasaDiferenciar = (DiasaDiferenciar * turno) + 3 - 1 + turnoila
                                    DgvMapa.Item(DiasaDiferenciar, j).Style.BackColor = Panel4.BackColor
                                Next
                            Next
                        End If
                    End If

                    '---colorear las mantenimientos

                    For iMal = 0 To Me.DgvMapa.RowCount - 1
                        ' Each grid row queries the maintenance dates of the machine named in its
                        ' column 1 within the window.
                        Dim dtMantto As DataTable

                        If OdbConnection.sTipoSistema = "AdminPAQ" Then


                            dtMantto = (ICLSdevuelveDts.DevuelveDTS("*", "dias_no_laborales", "WHERE fecha BETWEEN" & fInicio.ToString("{^yyyy/MM/dd}") & " and " & fFinal.ToString("{^yyyy/MM/dd}") & " and maquina='" & Trim(DgvMapa.Item(1, iMal).Value).Replace("'", "''") & "' ORDER BY fecha,turno", 0)).Tables(0)
                        Else
                            dtMantto = (ICLSdevuelveDts.DevuelveDTS("*", "dias_no_laborales", "WHERE fecha BETWEEN '" & fInicio.ToString("yyyyMMdd") & "' and '" & fFinal.ToString("yyyyMMdd") & "' and maquina='" & Trim(DgvMapa.Item(1, iMal).Value).Replace("'", "''") & "' ORDER BY fecha,turno", 0)).Tables(0)
                        End If

                        If dtMantto.Rows.Count > 0 Then
                            Dim molde As String = Nothing
                            For j As Integer = 0 To dtMantto.Rows.Count - 1
                                Dim fecha As Date = dtMantto.Rows(j).Item("fecha")
                                Dim turmantto As Integer = dtMantto.Rows(j).Item("turno")
                                Dim iColumn As Integer = 0
                                ' Detail mode maps the date and shift to the same per-shift column
                                ' used for non-working days.
                                If rdbDetalle.Checked Then


                                    iColumn = DateDiff("d", fInicio, fecha, DayOfWeek:=FirstDayOfWeek.Sunday)
                                    iColumn = (iColumn * turno) + 3 - 1 + turmantto

                                    DgvMapa.Item(iColumn, iMal).Style.BackColor = Panel5.BackColor
                                Else

                                    ' General mode uses one column per day, days + 3, and only
                                    ' paints the first of consecutive records that share a mold.
                                    ' The skipped records still get recorded with column 0.
                                    If molde <> dtMantto.Rows(j).Item("molde").ToString.Trim Then
                                        iColumn = DateDiff("d", fInicio, fecha, DayOfWeek:=FirstDayOfWeek.Sunday)

                                        iColumn = iColumn + 3
                                        molde = dtMantto.Rows(j).Item("molde").ToString.Trim

                                        DgvMapa.Item(iColumn, iMal).Style.BackColor = Panel5.BackColor
                                    End If
                                End If

                                ' iColoresMantto starts at zero and keeps increasing across all
                                ' grid rows, so infoMantto collects every maintenance record of
                                ' this call in order.
                                infoMantto(iColoresMantto).fecha = fecha
                                infoMantto(iColoresMantto).columna = iColumn
                                infoMantto(iColoresMantto).turno = turmantto
                                iColoresMantto = iColoresMantto + 1
                            Next
                        End If
                    Next

                    ' General mode resizes rows to fit the wrapped order lists and then appends
                    ' one blank row at the end.
                    If rdbGeneral.Checked Then
                        If DgvMapa.RowCount > 0 Then
                            DgvMapa.AutoResizeRows(DataGridViewAutoSizeRowsMode.AllCells)

                            DgvMapa.Rows.Add()
                        End If
                    End If

                End With
            Catch ex As Exception
                ' Any failure, including a bad folio, a missing column or a failed query, only
                ' shows its message and leaves the grid as far as it got.
                MessageBox.Show(ex.Message)
            End Try
        End Sub


    End Class
End Namespace
