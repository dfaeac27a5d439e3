' Reschedules the production-order rows held in a DataTable and checks them against planned parent
' and component start dates, with two small helpers alongside. Act_Fechas first walks the rows
' forward. For each pending row it advances the start shift and date, asks Verifica_Tiempos for
' the end date and shift, and copies that end into the next row's start, so the rows chain one
' after another. It then walks back over the reviewed rows and queries PLANEA_PRODUCCION for the
' parent and for section 1 or 2 components, prompting the user when none starts early enough. The
' answer comes back through the ByRef flag. The AdminPAQ queries build text literals with
' LiteralCadenaAdminPAQ, while the other system doubles apostrophes.
Imports System.Data.OleDb
Imports System.Data.SqlClient

Namespace COMERCIAL
Partial Public Class ClsFuncionesTK

    'Función que acomoda las Fechas y Turnos de la Orden
    Public Function Act_Fechas(ByRef bbandera_P As Byte, ORDENMOV As DataTable) As Object

        ' The result equals the final bbandera_P. It stays unchanged when no prompt is shown or
        ' every prompt is answered Yes. It becomes 1 after declining the parent prompt and 5 after
        ' declining the component prompt, and a later decline overwrites an earlier one.
        Dim iNo_Movtos_T As Integer, iIndex As Integer
        Dim iIndex_P As Integer
        Dim tbfinicial As DataTable, tbFinicialPadre As DataTable

        'Verificamos que el Padre no Inicie antes que el Hijo, ni el Hijo debe Iniciar despues del Padre

        iNo_Movtos_T = ORDENMOV.Rows.Count - 1 'Obtengo N° Total Registros

        'Asignación de Flag Inicial
#Region "Mayor Fecha"
        ' Both passes run only when the table has fewer rows than gi_totalreg_tabla; otherwise
        ' rows and flag come back untouched.
        If ORDENMOV.Rows.Count < gi_totalreg_tabla Then
            For iIndex = 0 To ORDENMOV.Rows.Count - 1
                ' Only rows flagged in RevisadoT are recomputed. Each is cleared to 0 afterwards,
                ' which also makes it eligible for the second pass.
                If ORDENMOV.Rows(iIndex).Item("RevisadoT") <> 0 Then
                    ' dtFechHijo and iTurno_I are what gets written back to the row, while
                    ' dtFEcha_INI and iTurno_Inicial are what is handed to Verifica_Tiempos. The
                    ' two pairs can differ.
                    Dim dtFechHijo As DateTime = ORDENMOV.Rows(iIndex).Item("Fecha_Ini")
                    Dim iTurno_I As Integer = ORDENMOV.Rows(iIndex).Item("Turno_Ini")
                    Dim dtFEcha_INI As DateTime = ORDENMOV.Rows(iIndex).Item("Fecha_Ini")
                    Dim iTurno_Inicial As Integer = ORDENMOV.Rows(iIndex).Item("Turno_Ini")
                    Dim iDias As Integer = ORDENMOV.Rows(iIndex).Item("Dias")

                    Dim iTurnos As Integer = ORDENMOV.Rows(iIndex).Item("Turnos")
                    Dim iTurno_ex As Integer = ORDENMOV.Rows(iIndex).Item("Turno_ex")
                    Dim iNum_horas As Integer = 0
                    Dim bNolaboral As Boolean = ORDENMOV.Rows(iIndex).Item("BNoLaboral")
                    Dim iId_Turno As Integer = ORDENMOV.Rows(iIndex).Item("IdTurno")
                    Dim cadenaM As String = Trim(ORDENMOV.Rows(iIndex).Item("Maquina"))

                    Dim dDurHoras As Double = ORDENMOV.Rows(iIndex).Item("DurHoras")
                    Dim dHorasExt As Double = ORDENMOV.Rows(iIndex).Item("Horas_ext")

                    ' Sumo las horas extras al Tiempo inicial de la Maquina
                    dDurHoras = dDurHoras + dHorasExt


                    Dim Tokens As String
                    ' When the start shift is the day's last shift, the start moves to the next
                    ' day. The calculation uses shift 1 but the row stores shift 0. Round-tripping
                    ' through ToShortDateString drops the time of day. E.g. shift 3 of 3 on
                    ' Tuesday becomes Wednesday, shift 1 for the calculation and 0 in the row.
                    If iTurno_Inicial = iTurnos Then
                        dtFEcha_INI = dtFEcha_INI.AddDays(1).ToShortDateString
                        iTurno_Inicial = 1
                        dtFechHijo = dtFechHijo.AddDays(1).ToShortDateString
                        iTurno_I = 0
                    Else
                        iTurno_Inicial = iTurno_Inicial + 1
                        iTurno_I = iTurno_I + 1
                    End If
                    ' With extra shifts, Dias counts one day more. If the start falls exactly on
                    ' that weekday (Monday = 1) and its shift is beyond Turno_ex, the start moves
                    ' to the next day.
                    If iTurno_ex > 0 Then 'Verifica que el Turno sea Extra
                        iDias = iDias + 1
                        If Weekday(dtFEcha_INI, FirstDayOfWeek.Monday) = iDias Then
                            If iTurno_Inicial > iTurno_ex Then 'Verifica que el Turno Incicial sea mayor al Turno Extra 
                                iTurno_Inicial = 1
                                dtFEcha_INI = dtFEcha_INI.AddDays(1).ToShortDateString 'Siguiente Día
                                iTurno_I = 0
                                dtFechHijo = dtFechHijo.AddDays(1).ToShortDateString
                            End If
                        End If
                    End If
                    'Verifica que el dia de la semana  sea menor o igual que el turno extra y mayor que Turno Inicial correspondiente al dia
                    If Weekday(dtFEcha_INI, FirstDayOfWeek.Monday) > iDias Then
                        Dim day As Integer = 0
                        For day = iDias To Weekday(dtFEcha_INI, FirstDayOfWeek.Monday)
                            If day < Weekday(dtFEcha_INI, FirstDayOfWeek.Monday) Then
                                dtFEcha_INI = dtFEcha_INI.AddDays(1).ToShortDateString
                                dtFechHijo = dtFechHijo.AddDays(1).ToShortDateString
                            End If
                        Next

                    End If

                    Dim tokens_T() As String
                    ' The duration passed already includes the extra hours. The comma-separated
                    ' result is read as end date in token 0 and end shift in token 1.
                    Tokens = Verifica_Tiempos(dtFEcha_INI, iTurno_Inicial, iDias, iTurnos, iTurno_ex, iNum_horas, bNolaboral, iId_Turno, cadenaM, dDurHoras, "", 0)

                    tokens_T = Tokens.Split(",")
                    Dim dfechaT As DateTime = tokens_T(0)
                    Dim iI As Integer = tokens_T(1)
                    'Asigno las Fehcas 
                    ORDENMOV.Rows(iIndex).Item("Fecha_Ini") = dtFechHijo
                    ORDENMOV.Rows(iIndex).Item("Turno_Ini") = iTurno_I
                    ORDENMOV.Rows(iIndex).Item("Fecha_Fin") = dfechaT
                    ORDENMOV.Rows(iIndex).Item("Turno_Fin") = iI
                    ORDENMOV.Rows(iIndex).Item("RevisadoT") = 0
                    ' Copying the end into the next row's start means that row, if still pending,
                    ' is scheduled from this end when the loop reaches it.
                    If iIndex < iNo_Movtos_T Then
                        ORDENMOV.Rows(iIndex + 1).Item("Fecha_Ini") = dfechaT
                        ORDENMOV.Rows(iIndex + 1).Item("Turno_Ini") = iI
                    End If
                End If

            Next
        End If
#End Region

        If ORDENMOV.Rows.Count < gi_totalreg_tabla Then
            'Verifico Si el Padre no sea mayor al los Child
            For iIndex = ORDENMOV.Rows.Count - 1 To 1 Step -1
                If ORDENMOV.Rows(iIndex).Item("RevisadoT") = 0 Then
                    Dim cpadre As String, ccodigo As String, iNFolio As Long, FOLIO As String, ISerie As Integer
                    Dim daFECHAINI As DateTime, BUSMAPADRE As String
                    cpadre = ORDENMOV.Rows(iIndex).Item("Padre")
                    ccodigo = ORDENMOV.Rows(iIndex).Item("Codigo")
                    iNFolio = ORDENMOV.Rows(iIndex).Item("Orden")
                    FOLIO = Trim(ORDENMOV.Rows(iIndex).Item("Folio"))
                    ISerie = ORDENMOV.Rows(iIndex).Item("Serie")
                    daFECHAINI = ORDENMOV.Rows(iIndex).Item("Fecha_Ini")
                    BUSMAPADRE = Trim(ORDENMOV.Rows(iIndex).Item("CCodigoP01"))
                    'Sólo si tiene Padre
                    If cpadre <> "0" Then
                        ' The two branches differ only in literal syntax: AdminPAQ uses braced
                        ' date literals and {} for an empty date, the other system quoted text and
                        ' IS NOT NULL.
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            tbfinicial = ICLSdevuelveDts.DevuelveDTS("IDPRODU01, FINICIAL", "PLANEA_PRODUCCION", " WHERE ORDEN=" & iNFolio & " AND FOLIO=" & LiteralCadenaAdminPAQ(FOLIO) & " AND SERIE=" & ISerie & " AND CODIGO=" & LiteralCadenaAdminPAQ(cpadre) & " AND (FINICIAL<=" & daFECHAINI.ToString("{^yyyy/MM/dd HH:mm:ss}") & " AND FINICIAL!={})", 0).Tables(vista1)
                        Else
                            tbfinicial = ICLSdevuelveDts.DevuelveDTS("IDPRODU01, FINICIAL", "PLANEA_PRODUCCION", " WHERE ORDEN=" & iNFolio & " AND FOLIO='" & Replace(FOLIO, "'", "''") & "' AND SERIE=" & ISerie & " AND CODIGO='" & Replace(cpadre, "'", "''") & "' AND (FINICIAL<='" & daFECHAINI.ToString("yyyy/MM/dd HH:mm:ss") & "' AND FINICIAL IS NOT NULL)", 0).Tables(vista1)
                        End If
                        ' When no parent record starts on or before this row's start, the first
                        ' table row whose code matches the parent supplies the date shown. If no
                        ' row matches, no prompt appears. Any answer other than Yes, including
                        ' Cancel, sets the flag to 1.
                        If tbfinicial.Rows.Count < 1 Then
                            For iIndex_P = 0 To ORDENMOV.Rows.Count - 1
                                If Trim(ORDENMOV.Rows(iIndex_P).Item("Codigo")) = Trim(cpadre) Then
                                    Dim dtFechaPadreP As DateTime = ORDENMOV.Rows(iIndex_P).Item("Fecha_Ini")

                                    If MessageBox.Show("La Orden: " & Trim(iNFolio) & FOLIO & " Serie: " & ISerie & " Inicia en la Fecha: " & daFECHAINI.ToString("dd/MM/yyyy") & Chr(13) & " La fecha del padre del Componente " & BUSMAPADRE & " es menor: " & dtFechaPadreP.ToString("dd/MM/yyyy") & Chr(13) & " ¿ Desea Continuar ? ", "Atención", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1) <> DialogResult.Yes Then bbandera_P = 1
                                    Exit For
                                End If
                            Next
                        End If

                        'Punto 2.      Fecha de Inicial (FINICIAL) de Componentes DEBE SER SIEMPRE MAYOR O IGUAL A la del aquiFinal (AQUIFINAL) de las Sub-Operaciones CORTE o SELLO (SECCION=1 ò SECCION=2)
                        'Primero lista la Tabla
                        'Validar que Las fechas de los Componentes (Exista fecha)
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            tbFinicialPadre = ICLSdevuelveDts.DevuelveDTS("IDPRODU01, FINICIAL", "PLANEA_PRODUCCION", " WHERE ORDEN=" & iNFolio & " AND FOLIO=" & LiteralCadenaAdminPAQ(FOLIO) & " AND SERIE=" & ISerie & " AND PADRE=" & LiteralCadenaAdminPAQ(ccodigo) & " AND (SECCION=1 OR SECCION=2) AND (FINICIAL<=" & daFECHAINI.ToString("{^yyyy/MM/dd HH:mm:ss}") & " AND FINICIAL!={})", 0).Tables(vista0)
                        Else
                            tbFinicialPadre = ICLSdevuelveDts.DevuelveDTS("IDPRODU01, FINICIAL", "PLANEA_PRODUCCION", " WHERE ORDEN=" & iNFolio & " AND FOLIO='" & Replace(FOLIO, "'", "''") & "' AND SERIE=" & ISerie & " AND PADRE='" & Replace(ccodigo, "'", "''") & "' AND (SECCION=1 OR SECCION=2) AND (FINICIAL<='" & daFECHAINI.ToString("yyyy/MM/dd HH:mm:ss") & "' AND FINICIAL IS NOT NULL)", 0).Tables(vista0)
                        End If

                        ' This is the same test against this row's child components in sections 1
                        ' or 2. Exit For limits it to a single prompt showing this row's start;
                        ' the default button is No, and any answer but Yes sets 5.
                        If tbFinicialPadre.Rows.Count < 1 Then
                            For iind = 0 To ORDENMOV.Rows.Count - 1
                                Dim dtFechHijo As DateTime = ORDENMOV.Rows(iIndex).Item("Fecha_Ini")

                                If MessageBox.Show("En la Orden: " & Trim(iNFolio) & FOLIO & " Serie: " & ISerie & " La fecha del hijo del Componente " & BUSMAPADRE & " es mayor: " & dtFechHijo.ToString("dd/MM/yyyy") & Chr(13) & " ¿ Desea Continuar ? ", "Atención", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then bbandera_P = 5
                                Exit For
                            Next
                        End If

                    End If

                End If
            Next
        End If

        ' The flag is returned boxed as Object and is also visible to the caller through ByRef.
        Return bbandera_P
    End Function

    ''' <summary>
    ''' Gives the days elapsed since 1 January plus the fraction of shifts, rounded to two decimals.
    ''' E.g. 10 February at shift 1 of 3 gives 40 days plus 0.333, so 40.33. None of the ByRef
    ''' arguments is changed.
    ''' </summary>
    Public Function No_Dias(ByRef FechaInicialP As DateTime, ByRef iTurno_InicialB As Integer, ByRef iTurno_T As Integer) As Double


        Dim piAnioP As String, pdFechaP As String, iFecha As Double, iFechaF As Double

        piAnioP = Year(FechaInicialP)  'Saco Año
        pdFechaP = "01/01/" & piAnioP  'Armo 01/01/Año para poder calcular
        iFecha = DateDiff("d", pdFechaP, (FechaInicialP), FirstDayOfWeek.Monday, FirstWeekOfYear.FirstFourDays) + (iTurno_InicialB / iTurno_T)
        ' FormatNumber rounds through a string built without digit grouping, so the text converts
        ' back to a Double.
        iFechaF = FormatNumber(iFecha, 2, TriState.True, TriState.True, TriState.False)
        Return iFechaF
    End Function

    'Función que convierte Imagenes en Datos binarios
    Public Function ImageToByte(pImagen As Image) As Byte()
        Dim bResultado As Byte()
        bResultado = Nothing
        ' Returns Nothing when no image is given; otherwise it returns the bytes the image writes
        ' in its own RawFormat.
        If Not IsNothing(pImagen) Then
            Dim MS As New System.IO.MemoryStream
            pImagen.Save(MS, pImagen.RawFormat)
            ' ToArray returns only the written bytes.
            bResultado = MS.ToArray
            MS.Close()
        End If
        Return bResultado
    End Function

    'Arma una literal de cadena para AdminPAQ; las comillas simples se concatenan entre comillas dobles
    Private Function LiteralCadenaAdminPAQ(ByVal sValor As String) As String
        ' Each apostrophe closes the literal, adds a double-quoted apostrophe and reopens it. E.g.
        ' a'b becomes 'a'+"'"+'b'.
        Return "'" & Replace(sValor, "'", "'+""'""+'") & "'"
    End Function


End Class


End Namespace
