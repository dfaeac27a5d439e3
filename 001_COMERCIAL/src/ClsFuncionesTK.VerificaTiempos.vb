Imports Microsoft.Office
Imports Microsoft.VisualBasic

Namespace COMERCIAL
Partial Public Class ClsFuncionesTK

#Region "Declaraciones "
#End Region

#Region "Funciones"


#Region "Utilerias"

    ''' <summary>
    ''' Walks forward shift by shift from dtFecha_InicialB and iTurno_Inicial_For, adding the hours
    ''' of each working shift. With no dFechaActual or iturnoActual it returns "date-shift-count"
    ''' once dHoras_TotalesB is reached; otherwise it returns the hours accumulated so far.
    ''' dtFecha_InicialB and iTurno_Inicial_For are ByRef, so the caller sees them advanced.
    ''' </summary>
    Public Function Verifica_Tiempos(ByRef dtFecha_InicialB As Date, ByRef iTurno_Inicial_For As Integer, ByRef iDias_Sem As Integer,
                                     ByRef iTurno_Sem As Integer, ByRef iTurno_B As Integer, ByRef dProd_Hora As Double, ByRef bNo_Laboral As Boolean,
                                     ByRef iIDTURNO As Integer, ByRef sMaquina_Con As String, ByRef dHoras_TotalesB As Double,
                                     Optional ByVal dFechaActual As String = "", Optional ByVal iturnoActual As Integer = 0) As String
        Dim I As Integer
        Dim dHoras_Totales As Double = 0
        Dim iTurnos_Totales As Long
        Dim iTurno_Inicio As Long
        Dim bNL_C As Byte
        Dim bNL_F As Byte
        Dim sHoras_Turno As String
        Dim sDia_Total As String = ""

        ' The target-hours mode ends only through one of the Exit Function returns below; the
        ' other mode also ends once the walk has passed dFechaActual, with the hours counted.
        Do While dFechaActual = "" OrElse iturnoActual = 0 OrElse dtFecha_InicialB < CDate(dFechaActual)

            ' Weekday gives 1 to 7, so iDias_Sem is the last weekday that is worked.
            If Weekday(dtFecha_InicialB) = iDias_Sem Then
                ' On that last weekday, shifts run up to iTurno_B instead of iTurno_Sem.
                If iTurno_B = iTurno_Sem Then
                    For I = iTurno_Inicial_For To iTurno_B
                        'REGRESA LA FECHA QUE ESTA NO LABORAL

                        If sTipoSistema = "AdminPAQ" Then
                            ' This branch sends the date as an unquoted {^...} literal; the other
                            ' branch sends it as a quoted string.
                            bNL_C = ICLSdevuelveDts.DevuelveBand("Turno", "DIAS_NO_LABORALES", " WHERE FECHA=" & dtFecha_InicialB.ToString("{^yyyy/MM/dd HH:mm:ss}") & " AND TURNO=" & I & " AND IDTBLCONCE=1 AND IDTBLTURNO=" & iIDTURNO) '2-SI, 1-no
                            ' Doubling single quotes keeps the machine name inside the SQL string
                            ' literal.
                            bNL_F = ICLSdevuelveDts.DevuelveBand("Turno", "DIAS_NO_LABORALES", " WHERE MAQUINA='" & Replace(sMaquina_Con, "'", "''") & "' AND FECHA=" & dtFecha_InicialB.ToString("{^yyyy/MM/dd HH:mm:ss}") & " AND TURNO=" & I & " AND IDTBLCONCE=2 AND IDTBLTURNO=" & iIDTURNO)
                        Else
                            bNL_C = ICLSdevuelveDts.DevuelveBand("Turno", "DIAS_NO_LABORALES", " WHERE FECHA='" & dtFecha_InicialB.ToString("yyyy/MM/dd HH:mm:ss") & "' AND TURNO=" & I & " AND IDTBLCONCE=1 AND IDTBLTURNO=" & iIDTURNO) '2-SI, 1-no
                            bNL_F = ICLSdevuelveDts.DevuelveBand("Turno", "DIAS_NO_LABORALES", " WHERE MAQUINA='" & Replace(sMaquina_Con, "'", "''") & "' AND FECHA='" & dtFecha_InicialB.ToString("yyyy/MM/dd HH:mm:ss") & "' AND TURNO=" & I & " AND IDTBLCONCE=2 AND IDTBLTURNO=" & iIDTURNO)
                        End If

                        ' A shift counts only when neither the plant (IDTBLCONCE=1) nor the
                        ' machine (IDTBLCONCE=2) has it as non-working: DevuelveBand gives 0 for both.
                        If bNL_C = 0 And bNL_F = 0 Then

                            sHoras_Turno = ICLSdevuelveDts.DevuelveValor("Horat" & I, "TBLTURNOS", " WHERE IDTURNO=" & iIDTURNO, "S")
                            If sHoras_Turno = "NULL" Then
                                sHoras_Turno = 0
                            End If

                            dHoras_Totales = dHoras_Totales + sHoras_Turno
                            iTurnos_Totales = I
                            iTurno_Inicio = iTurno_Inicio + 1

                            ' An empty dFechaActual or a zero iturnoActual selects the
                            ' target-hours mode.
                            If dFechaActual = "" Or iturnoActual = 0 Then
                                If dHoras_Totales >= dHoras_TotalesB Then
                                    ' Example: shifts of 8, 8 and 6 hours against a target of 20
                                    ' stop at the third counted shift, giving "<date>-3-3". The
                                    ' date text follows the current culture.
                                    sDia_Total = dtFecha_InicialB & "-" & iTurnos_Totales & "-" & iTurno_Inicio
                                    Verifica_Tiempos = sDia_Total
                                    Exit Function
                                End If
                            Else
                                ' Only days strictly before dFechaActual can end this mode, and
                                ' only when the last counted shift equals iturnoActual.
                                If dtFecha_InicialB < CDate(dFechaActual) And iTurnos_Totales = iturnoActual Then
                                    sDia_Total = dHoras_Totales
                                    Verifica_Tiempos = sDia_Total
                                    Exit Function
                                End If
                            End If
                        End If

                        ' This repeats the stop test for skipped shifts as well. With
                        ' dHoras_TotalesB at 0 or less, it returns at the very first shift, even a
                        ' non-working one, with shift 0 and a count of 0.
                        If dFechaActual = "" Or iturnoActual = 0 Then
                            If dHoras_Totales >= dHoras_TotalesB Then
                                sDia_Total = dtFecha_InicialB & "-" & iTurnos_Totales & "-" & iTurno_Inicio
                                Verifica_Tiempos = sDia_Total
                                Exit Function
                            End If
                        Else
                            If dtFecha_InicialB < CDate(dFechaActual) And iTurnos_Totales = iturnoActual Then
                                sDia_Total = dHoras_Totales
                                Verifica_Tiempos = sDia_Total
                                Exit Function
                            End If
                        End If

                    Next I
                    ' The round trip through ToShortDateString drops any time part, so later FECHA
                    ' filters compare against midnight.
                    dtFecha_InicialB = CDate(dtFecha_InicialB.AddDays(1).ToShortDateString)
                    ' After this branch, later days start at shift 1; the other branches restart
                    ' at 0.
                    iTurno_Inicial_For = 1
                Else

                    For I = iTurno_Inicial_For To iTurno_Sem
                        'REGRESA LA FECHA QUE ESTA NO LABORAL

                        If sTipoSistema = "AdminPAQ" Then
                            bNL_C = ICLSdevuelveDts.DevuelveBand("Turno", "DIAS_NO_LABORALES", " WHERE FECHA=" & dtFecha_InicialB.ToString("{^yyyy/MM/dd HH:mm:ss}") & " AND TURNO=" & I & " AND IDTBLCONCE=1 AND IDTBLTURNO=" & iIDTURNO) '2-SI, 1-no
                            bNL_F = ICLSdevuelveDts.DevuelveBand("Turno", "DIAS_NO_LABORALES", " WHERE MAQUINA='" & Replace(sMaquina_Con, "'", "''") & "' AND FECHA=" & dtFecha_InicialB.ToString("{^yyyy/MM/dd HH:mm:ss}") & " AND TURNO=" & I & " AND IDTBLCONCE=2 AND IDTBLTURNO=" & iIDTURNO)
                        Else
                            bNL_C = ICLSdevuelveDts.DevuelveBand("Turno", "DIAS_NO_LABORALES", " WHERE FECHA='" & dtFecha_InicialB.ToString("yyyy/MM/dd HH:mm:ss") & "' AND TURNO=" & I & " AND IDTBLCONCE=1 AND IDTBLTURNO=" & iIDTURNO) '2-SI, 1-no
                            bNL_F = ICLSdevuelveDts.DevuelveBand("Turno", "DIAS_NO_LABORALES", " WHERE MAQUINA='" & Replace(sMaquina_Con, "'", "''") & "' AND FECHA='" & dtFecha_InicialB.ToString("yyyy/MM/dd HH:mm:ss") & "' AND TURNO=" & I & " AND IDTBLCONCE=2 AND IDTBLTURNO=" & iIDTURNO)
                        End If

                        If bNL_C = 0 And bNL_F = 0 Then
                            sHoras_Turno = ICLSdevuelveDts.DevuelveValor("Horat" & I, "TBLTURNOS", " WHERE IDTURNO=" & iIDTURNO, "S")
                            ' A missing Horat value comes back as the text "NULL" and counts as 0
                            ' hours.
                            If sHoras_Turno = "NULL" Then
                                sHoras_Turno = 0
                            End If

                            ' The shift hours are converted from text implicitly; text that is not
                            ' numeric raises InvalidCastException.
                            dHoras_Totales = dHoras_Totales + sHoras_Turno
                            iTurnos_Totales = I
                            iTurno_Inicio = iTurno_Inicio + 1

                            If dFechaActual = "" Or iturnoActual = 0 Then
                                If dHoras_Totales >= dHoras_TotalesB Then
                                    sDia_Total = dtFecha_InicialB & "-" & iTurnos_Totales & "-" & iTurno_Inicio
                                    Verifica_Tiempos = sDia_Total
                                    Exit Function
                                End If
                            Else
                                If dtFecha_InicialB < CDate(dFechaActual) And iTurnos_Totales = iturnoActual Then
                                    sDia_Total = dHoras_Totales
                                    Verifica_Tiempos = sDia_Total
                                    Exit Function
                                End If
                            End If
                        End If

                        If dFechaActual = "" Or iturnoActual = 0 Then
                            If dHoras_Totales >= dHoras_TotalesB Then
                                sDia_Total = dtFecha_InicialB & "-" & iTurnos_Totales & "-" & iTurno_Inicio
                                Verifica_Tiempos = sDia_Total
                                Exit Function
                            End If
                        Else
                            If dtFecha_InicialB < CDate(dFechaActual) And iTurnos_Totales = iturnoActual Then
                                sDia_Total = dHoras_Totales
                                Verifica_Tiempos = sDia_Total
                                Exit Function
                            End If
                        End If

                    Next I
                    dtFecha_InicialB = CDate(dtFecha_InicialB.AddDays(1).ToShortDateString)
                    iTurno_Inicial_For = 0
                End If
            ElseIf Weekday(dtFecha_InicialB) < iDias_Sem Then

                For I = iTurno_Inicial_For To iTurno_Sem
                    'REGRESA LA FECHA QUE ESTA NO LABORAL

                    If sTipoSistema = "AdminPAQ" Then
                        bNL_C = ICLSdevuelveDts.DevuelveBand("Turno", "DIAS_NO_LABORALES", " WHERE FECHA=" & dtFecha_InicialB.ToString("{^yyyy/MM/dd HH:mm:ss}") & " AND TURNO=" & I & " AND IDTBLCONCE=1 AND IDTBLTURNO=" & iIDTURNO) '2-SI, 1-no
                        bNL_F = ICLSdevuelveDts.DevuelveBand("Turno", "DIAS_NO_LABORALES", " WHERE MAQUINA='" & Replace(sMaquina_Con, "'", "''") & "' AND FECHA=" & dtFecha_InicialB.ToString("{^yyyy/MM/dd HH:mm:ss}") & " AND TURNO=" & I & " AND IDTBLCONCE=2 AND IDTBLTURNO=" & iIDTURNO)
                    Else
                        ' Here the date is sent without its time part, unlike the matching queries
                        ' in the branches above.
                        bNL_C = ICLSdevuelveDts.DevuelveBand("Turno", "DIAS_NO_LABORALES", " WHERE FECHA='" & dtFecha_InicialB.ToString("yyyy/MM/dd") & "' AND TURNO=" & I & " AND IDTBLCONCE=1 AND IDTBLTURNO=" & iIDTURNO) '2-SI, 1-no
                        bNL_F = ICLSdevuelveDts.DevuelveBand("Turno", "DIAS_NO_LABORALES", " WHERE MAQUINA='" & Replace(sMaquina_Con, "'", "''") & "' AND FECHA='" & dtFecha_InicialB.ToString("yyyy/MM/dd") & "' AND TURNO=" & I & " AND IDTBLCONCE=2 AND IDTBLTURNO=" & iIDTURNO)
                    End If

                    If bNL_C = 0 And bNL_F = 0 Then
                        sHoras_Turno = ICLSdevuelveDts.DevuelveValor("Horat" & I, "TBLTURNOS", " WHERE IDTURNO=" & iIDTURNO, "S")
                        If sHoras_Turno = "NULL" Then
                            sHoras_Turno = 0
                        End If

                        dHoras_Totales = dHoras_Totales + sHoras_Turno
                        iTurnos_Totales = I
                        iTurno_Inicio = iTurno_Inicio + 1

                        If dFechaActual = "" Or iturnoActual = 0 Then
                            If dHoras_Totales >= dHoras_TotalesB Then
                                sDia_Total = dtFecha_InicialB & "-" & iTurnos_Totales & "-" & iTurno_Inicio
                                Verifica_Tiempos = sDia_Total
                                Exit Function
                            End If
                        Else
                            If dtFecha_InicialB < CDate(dFechaActual) And iTurnos_Totales = iturnoActual Then
                                sDia_Total = dHoras_Totales
                                Verifica_Tiempos = sDia_Total
                                Exit Function
                            End If
                        End If
                    End If

                    If dFechaActual = "" Or iturnoActual = 0 Then
                        If dHoras_Totales >= dHoras_TotalesB Then
                            sDia_Total = dtFecha_InicialB & "-" & iTurnos_Totales & "-" & iTurno_Inicio
                            Verifica_Tiempos = sDia_Total
                            Exit Function
                        End If
                    Else
                        If dtFecha_InicialB < CDate(dFechaActual) And iTurnos_Totales = iturnoActual Then
                            sDia_Total = dHoras_Totales
                            Verifica_Tiempos = sDia_Total
                            Exit Function
                        End If
                    End If

                Next I

                dtFecha_InicialB = CDate(dtFecha_InicialB.AddDays(1).ToShortDateString)
                iTurno_Inicial_For = 0
            Else
                ' Days later in the week than iDias_Sem are skipped whole, and iTurno_Inicial_For
                ' is left unchanged.
                dtFecha_InicialB = CDate(dtFecha_InicialB.AddDays(1).ToShortDateString)


            End If

        Loop
        Verifica_Tiempos = dHoras_Totales

    End Function


#End Region

#End Region

End Class
End Namespace
