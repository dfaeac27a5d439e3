' Checks whether a requested production slot collides with runs already planned in
' PLANEA_PRODUCCION on the same machine or mold for the same process. The slot runs from
' FechaInicialP at shift iTurno_InicialB to dtFecha_InicialB at shift Turno_Final. Candidate runs
' are read in one query. Each run is then skipped if it belongs to an order listed in
' dttCon_OrdenMov, equals SSerie_Original, or is a product of an integrator mold for this order;
' the rest are tested for overlap, first by machine and then by mold. Every overlap the user
' confirms is appended to ORDENMOV for the caller to read. The result is a code string: "0", "10"
' or "11" on an early stop, otherwise "1" or "3".
#Region "Imports"
Imports System.Data.OleDb
Imports System.Data.SqlClient
#End Region

Namespace COMERCIAL
Partial Public Class ClsFuncionesTK
#Region "Produccion"

    Public Function Revisa_Ocupacion(ByRef FechaInicialP As DateTime, ByRef iTurno_InicialB As Integer, ByRef Maquina_Con As String, ByRef Molde_Con As String, ByRef dtFecha_InicialB As DateTime, ByRef Turno_Final As Integer, ByRef sBusca_Codigo As String, ByRef sOrdenB As String, ByRef iId_Produ01B As Integer, ByRef sL_Ensamble_Ser As String, ByRef SSerie_Original As String, ByRef iSerieB As Short, ByRef dttCon_OrdenMov As DataTable, ByRef ORDENMOV As DataTable, ByRef Tunosdiarios As Short) As String
        TrueobqlLibras.PruebaDeLicencia()
        ' No_Dias turns each end of the requested slot into one number, using the caller's shifts
        ' per day. The two numbers are later compared as an interval with each run's own bounds.
        Dim dIni_Sem As Double = No_Dias(FechaInicialP, iTurno_InicialB, Tunosdiarios)
        Dim dFin_Sem As Double = No_Dias(dtFecha_InicialB, Turno_Final, Tunosdiarios)
        ' ORDENMOV is emptied first so it holds only runs accepted in this call; an early return
        ' keeps the rows already added before it.
        ORDENMOV.Rows.Clear()
        ' This key is built in the same order as iOrdTmp below (order text, product id, series),
        ' so a run whose key equals it is the order being planned.
        Dim sOrden_Padre As String = Trim(sOrdenB) & Trim(iId_Produ01B) & Trim(iSerieB)
        ' sL_Ensamble_Ser is read by position. Character 14 is the flag checked before any overlap
        ' test, and characters 18 to 20, trimmed, are the process that filters the query.
        Dim sL_Ensamble_Father As String = Mid(sL_Ensamble_Ser, 14, 1)
        Dim iId_Nivel As Integer = CInt(Mid(sL_Ensamble_Ser, 1, 4))
        Dim sProceso As String = Trim(Mid(sL_Ensamble_Ser, 18, 3))
        Dim TablaTemp As DataTable
        ' AdminPAQ takes braced strict date literals, RECNO() as the row number and a mold match
        ' on the first 14 trimmed characters. Other systems use quoted dates, ROW_NUMBER and an
        ' exact mold match. Both queries return only runs whose start or end date falls between
        ' the two dates, with CANCEL_VIR false and STATORD 0.
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            TablaTemp = ICLSdevuelveDts.DevuelveDTS("IDENT, ORDEN, FOLIO, SERIE, IDPRODU01, PROCESO, SECCION, PADRE, CODIGO, PRODUCTO, FINICIAL, FFINAL, TINICIAL, TFINAL, MAQUINA, MOLDE, CANCEL_VIR, DIAS, TURNOS, TURNO_EX, DURHORAS, HORAS_EXT, BNOLABORAL, BMANTO, RECNO() AS NO_REG, IdTurno", "PLANEA_PRODUCCION", " WHERE ((FINICIAL BETWEEN " & FechaInicialP.ToString("{^yyyy/MM/dd}") & " AND " & dtFecha_InicialB.ToString("{^yyyy/MM/dd}") & ") OR (FFINAL BETWEEN " & FechaInicialP.ToString("{^yyyy/MM/dd}") & " AND " & dtFecha_InicialB.ToString("{^yyyy/MM/dd}") & ")) AND (MAQUINA ='" & Maquina_Con & "' OR substr(alltrim(MOLDE),1,14) = '" & Molde_Con & "') AND PROCESO = '" & sProceso & "' AND CANCEL_VIR=.F. AND STATORD=0 ORDER BY FINICIAL ASC, MAQUINA ASC, MOLDE ASC").Tables(0)
        Else
            TablaTemp = ICLSdevuelveDts.DevuelveDTS("IDENT, ORDEN, FOLIO, SERIE, IDPRODU01, PROCESO, SECCION, PADRE, CODIGO, PRODUCTO, FINICIAL, FFINAL, TINICIAL, TFINAL, MAQUINA, MOLDE, CANCEL_VIR, DIAS, TURNOS, TURNO_EX, DURHORAS, HORAS_EXT, BNOLABORAL, BMANTO,ROW_NUMBER() over(order by TURNOS) AS NO_REG, IdTurno", "PLANEA_PRODUCCION", " WHERE ((FINICIAL BETWEEN '" & FechaInicialP.ToString("yyyy/MM/dd") & "' AND '" & dtFecha_InicialB.ToString("yyyy/MM/dd") & "') OR (FFINAL BETWEEN '" & FechaInicialP.ToString("yyyy/MM/dd") & "' AND '" & dtFecha_InicialB.ToString("yyyy/MM/dd") & "')) AND (MAQUINA ='" & Maquina_Con & "' OR MOLDE = '" & Molde_Con & "') AND PROCESO = '" & sProceso & "' AND CANCEL_VIR=0 AND STATORD=0 ORDER BY FINICIAL ASC, MAQUINA ASC, MOLDE ASC").Tables(0)
        End If
        ' CAN_BOOL carries the outcome across runs: 0 none marked, 1 a run accepted for moving, 3
        ' the order itself met. The last run that sets it wins. SCAN_ON becomes 5 once a run's
        ' machine conflict is accepted, so its mold test is skipped, and MATCH_NUM flags an
        ' overlap for the current run.
        Dim CAN_BOOL As Integer = 0
        Dim SCAN_ON As Integer = 0
        Dim MATCH_NUM As Integer = 0
        Dim VIR_NUM As Integer = 0
        Dim MOL_NUM As Integer = 0
        With TablaTemp
            For Q As Integer = 0 To .Rows.Count - 1
                Dim Inicial As Date = CDate(.Rows(Q).Item("FInicial"))
                Dim iT_Inicial As Integer = CInt(.Rows(Q).Item("TInicial"))
                Dim fFinal As Date = CDate(.Rows(Q).Item("FFinal"))
                Dim itFin As Integer = CInt(.Rows(Q).Item("TFinal"))
                Dim sMaqui_Ordenes As String = Trim(.Rows(Q).Item("Maquina"))
                Dim sMol_Ordenes As String = Mid(Trim(.Rows(Q).Item("Molde")), 1, 14)
                Dim ssOrd As String = Trim(.Rows(Q).Item("orden")) & .Rows(Q).Item("folio")   'Aqui se concatena el folio para poder  ubicar la orden mas correctamente
                Dim sNumOrd As String = .Rows(Q).Item("Orden")
                Dim sNumFolio As String = Trim(.Rows(Q).Item("Folio"))
                Dim sArticulo As String = Trim(.Rows(Q).Item("idprodu01"))
                Dim sSerieOrd As String = Trim(.Rows(Q).Item("Serie"))
                Dim iIdentOrd As Integer = CInt(.Rows(Q).Item("Ident"))
                Dim sPadre As String = Trim(.Rows(Q).Item("Padre"))
                Dim sCodigo_C As String = Trim(.Rows(Q).Item("Codigo"))
                Dim iSecc_t As Integer = CInt(.Rows(Q).Item("Seccion"))
                Dim bCancel_Vir As Boolean = CBool(.Rows(Q).Item("Cancel_vir"))
                Dim iDias As Integer = CInt(.Rows(Q).Item("Dias"))
                Dim iTurno As Integer = CInt(.Rows(Q).Item("Turnos"))
                Dim TurnoEx As Integer = CInt(.Rows(Q).Item("Turno_ex"))
                Dim DurHoras As Double = CDbl(.Rows(Q).Item("DurHoras"))
                Dim Horas_ext As Double = CDbl(.Rows(Q).Item("Horas_ext"))
                Dim BNoLaboral As Boolean = CBool(.Rows(Q).Item("BNoLaboral"))
                Dim BManto As Boolean = CBool(.Rows(Q).Item("BManto"))
                Dim iNo_Reg As String = Trim(.Rows(Q).Item("No_Reg"))
                Dim idTurn As String = .Rows(Q).Item("Idturno")
                ' Extra hours are folded in here, so the DURHORAS written to ORDENMOV already
                ' includes HORAS_EXT, which is also written on its own.
                DurHoras = DurHoras + Horas_ext
                ' A run's bounds use its own Turnos value as shifts per day, not Tunosdiarios.
                Dim iInicial As Double = No_Dias(Inicial, iT_Inicial, iTurno)
                Dim ifinal As Double = No_Dias(fFinal, itFin, iTurno)
                Dim iOrdTmp As String = ssOrd & sArticulo & sSerieOrd
                Dim bAUTO As Byte = 0
                Dim i As Integer, tmp2 As String
                ' bAUTO becomes 1 when the run's key equals a row of dttCon_OrdenMov or equals
                ' SSerie_Original, and any nonzero bAUTO keeps the run out of the conflict tests.
                ' Str puts a leading space before a positive series, and Trim removes it so the
                ' key lines up with iOrdTmp.
                For i = 0 To dttCon_OrdenMov.Rows.Count - 1
                    tmp2 = ""
                    tmp2 = Trim(dttCon_OrdenMov.Rows(i).Item("orden")) & Trim(dttCon_OrdenMov.Rows(i).Item("folio")) & Trim(dttCon_OrdenMov.Rows(i).Item("IDPRODU01")) & Trim(Str(dttCon_OrdenMov.Rows(i).Item("SERIE")))
                    If iOrdTmp = tmp2 Or iOrdTmp = SSerie_Original Then
                        bAUTO = 1
                        Exit For
                    End If
                Next i
                Dim Id_Molde As String
                Dim Existe_Int As Integer
                ' The mold id and its integrador flag depend only on Molde_Con and are read for
                ' each run; AdminPAQ compares the first 14 characters of Codigo_M.
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    Id_Molde = ICLSdevuelveDts.DevuelveValor("Id_Molde", "Moldes", "where substr(Codigo_M,1,14)='" & Molde_Con & "'", "S")
                    Existe_Int = ICLSdevuelveDts.DevuelveValor("integrador", "Moldes", "where Id_Molde=" & Id_Molde, "S")
                Else
                    Id_Molde = ICLSdevuelveDts.DevuelveValor("Id_Molde", "Moldes", "where Codigo_M='" & Molde_Con & "'", "S")
                    Existe_Int = ICLSdevuelveDts.DevuelveValor("integrador", "Moldes", "where Id_Molde=" & Id_Molde, "S")
                End If
                ' For an integrator mold the linked products come from MoldeIntegrador. With none
                ' linked, a warning is shown for this run and checking goes on.
                If Existe_Int = 1 Then
                    Dim CuantosIgu As Integer = 0
                    '**** TABLA DE PRODUCTOS DEL MOLDE
                    Dim moldeInt As DataTable = ICLSdevuelveDts.DevuelveDTS("idprodu01", "MoldeIntegrador", "Where Id_molde=" & Id_Molde).Tables(0)
                    If moldeInt.Rows.Count <= 0 Then
                        MessageBox.Show("El molde esta configurado como integrador, !No se ha efectuado la relación del molde con los productos!", "Atención", MessageBoxButtons.OK)
                    Else
                        CuantosIgu = moldeInt.Rows.Count
                        ' Only with seven or more linked products can a run count as part of this
                        ' order. Its order text minus the last three characters must equal
                        ' sOrdenB, e.g. "OP12345" gives "OP12". Its series must also equal the
                        ' last character of sL_Ensamble_Ser, and its product must be one of the
                        ' mold's. Then bAUTO is 2.
                        If CuantosIgu >= 7 Then
                            For Each dRow As DataRow In moldeInt.Rows
                                Dim dIntegrador As Integer = dRow("idprodu01")
                                If Mid(ssOrd, 1, Len(ssOrd) - 3) = sOrdenB And sSerieOrd = Right(sL_Ensamble_Ser, 1) And CDbl(sArticulo) = dIntegrador Then
                                    bAUTO = 2
                                End If
                            Next
                        End If
                    End If
                End If
                ' A run is tested only when character 14 of sL_Ensamble_Ser is 0 and bAUTO is
                ' still 0; CDbl throws if that character is not numeric. The flags are reset for
                ' each run tested.
                If CDbl(sL_Ensamble_Father) = 0 And bAUTO = 0 Then
                    MATCH_NUM = 0 : VIR_NUM = 0 : SCAN_ON = 0
                    ' A run whose key equals the order being planned is that order itself, not a
                    ' conflict, and sets CAN_BOOL to 3.
                    If iOrdTmp = sOrden_Padre Or bCancel_Vir Then
                        CAN_BOOL = 3
                    Else
                        If sMaqui_Ordenes = Maquina_Con Then
                            ' Together the two checks find any overlap of closed intervals: an end
                            ' of the slot inside the run, or an end of the run inside the slot.
                            ' E.g. slot 10 to 12 against run 11 to 15: dFin_Sem 12 lies within 11
                            ' to 15, so MATCH_NUM is 1.
                            If dIni_Sem >= iInicial And dIni_Sem <= ifinal Then
                                MATCH_NUM = 1
                            ElseIf dFin_Sem >= iInicial And dFin_Sem <= ifinal Then
                                MATCH_NUM = 1
                            End If
                            If iInicial >= dIni_Sem And iInicial <= dFin_Sem Then
                                MATCH_NUM = 1
                            ElseIf ifinal >= dIni_Sem And ifinal <= dFin_Sem Then
                                MATCH_NUM = 1
                            End If
                            If MATCH_NUM = 1 Then
                                Dim TablaProd As DataTable
                                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                    TablaProd = ICLSdevuelveDts.DevuelveDTS("CCODIGOP01, CNOMBREP01", "MGW10005", " WHERE CIDPRODU01=" & CInt(sArticulo)).Tables(0)
                                Else
                                    TablaProd = ICLSdevuelveDts.DevuelveDTS("CCODIGOProducto as CCODIGOP01, CNOMBREProducto as CNOMBREP01", "admProductos", " WHERE CIDPRODUCTO=" & CInt(sArticulo)).Tables(0)
                                End If
                                ' When more than one product row comes back, the last one gives
                                ' the code and name shown to the user.
                                If TablaProd.Rows.Count >= 1 Then
                                    Dim sNumpro As String = ""
                                    Dim sNombre As String = ""
                                    For y As Integer = 0 To TablaProd.Rows.Count - 1
                                        sNumpro = Trim(TablaProd.Rows(y).Item("CCODIGOP01"))
                                        sNombre = Trim(TablaProd.Rows(y).Item("CNOMBREP01"))
                                    Next y
                                    ' On Yes the run is copied into ORDENMOV, with the requested
                                    ' end date and shift as its new start. On No the whole check
                                    ' stops with "0".
                                    If MessageBox.Show("El Centro de Trabajo está siendo utilizado en la orden: " & ssOrd & " Serie: " & sSerieOrd & vbCr & vbCr & "Con el Producto: " & sNumpro & " " & sNombre & vbCr & "Fecha Inicial de Producción: " & Inicial.ToString("dd/MM/yyyy") & " Ciclo Inicial: " & Trim(Str(iT_Inicial)) & vbCr & "Fecha Final  de  Producción: " & fFinal.ToString("dd/MM/yyyy") & " Ciclo Final: " & Trim(Str(itFin)) & vbCr & "¿Desea programar la orden? " & vbCr & vbCr & "Nota: si responde No, ningún cambio se realizará.", "¡Atención!", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                                        Dim row_ As DataRow
                                        ' ORDENMOV must already have every column set below, or
                                        ' the assignments throw.
                                        row_ = ORDENMOV.NewRow()
                                        row_.Item("IDENT") = iIdentOrd
                                        row_.Item("ORDEN") = sNumOrd
                                        row_.Item("FOLIO") = sNumFolio
                                        row_.Item("SERIE") = CInt(sSerieOrd)
                                        row_.Item("IDPRODU01") = CInt(sArticulo)
                                        row_.Item("CCODIGOP01") = sNumpro
                                        row_.Item("FECHA_INI") = dtFecha_InicialB
                                        row_.Item("TURNO_INI") = Turno_Final
                                        row_.Item("DIAS") = iDias
                                        row_.Item("TURNOS") = iTurno
                                        row_.Item("TURNO_EX") = TurnoEx
                                        row_.Item("DURHORAS") = DurHoras
                                        row_.Item("HORAS_EXT") = Horas_ext
                                        row_.Item("MAQUINA") = sMaqui_Ordenes
                                        row_.Item("MOLDE") = sMol_Ordenes
                                        row_.Item("BNOLABORAL") = BNoLaboral
                                        row_.Item("BMANTO") = BManto
                                        row_.Item("LENSAMBLE") = sL_Ensamble_Father
                                        row_.Item("PROCESO") = sProceso
                                        row_.Item("CODIGO") = sCodigo_C
                                        row_.Item("PADRE") = sPadre
                                        row_.Item("Idturno") = idTurn
                                        row_.Item("RevisadoT") = 0
                                        row_.Item("RevisadoMM") = 0
                                        ORDENMOV.Rows.Add(row_)
                                        CAN_BOOL = 1 : SCAN_ON = 5
                                    Else
                                        Return "0"
                                    End If
                                Else
                                    ' A product missing from the catalogue stops the check with
                                    ' "11" in the machine branch.
                                    MessageBox.Show("No se encontro el producto en el catalgo de Productos...", "Atención", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    Return "11"
                                End If
                            End If
                        End If
                        ' The mold test runs only when the machine test did not add this run.
                        ' MATCH_NUM is still 0 here, because a machine match either set SCAN_ON or
                        ' returned.
                        If SCAN_ON = 0 Then
                            ' sMol_Ordenes holds the first 14 characters of the run's mold, the
                            ' same width the AdminPAQ query compares.
                            If sMol_Ordenes = Molde_Con Then
                                If dIni_Sem >= iInicial And dIni_Sem <= ifinal Then
                                    MATCH_NUM = 1
                                ElseIf dFin_Sem >= iInicial And dFin_Sem <= ifinal Then
                                    MATCH_NUM = 1
                                End If
                                If iInicial >= dIni_Sem And iInicial <= dFin_Sem Then
                                    MATCH_NUM = 1
                                ElseIf ifinal >= dIni_Sem And ifinal <= dFin_Sem Then
                                    MATCH_NUM = 1
                                End If
                                ' Same confirmation as for the machine, but here declining returns
                                ' "11" and a missing product "10".
                                If MATCH_NUM = 1 Then
                                    Dim tabla_produ As DataTable
                                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                        tabla_produ = ICLSdevuelveDts.DevuelveDTS("CCODIGOP01, CNOMBREP01", "MGW10005", " WHERE CIDPRODU01=" & CInt(sArticulo)).Tables(0)
                                    Else
                                        tabla_produ = ICLSdevuelveDts.DevuelveDTS("CCODIGOPRODUCTO as CCODIGOP01,CNOMBREPRODUCTO as CNOMBREP01", "admproductos", " WHERE CIDPRODUCTO=" & CInt(sArticulo)).Tables(0)
                                    End If
                                    If tabla_produ.Rows.Count >= 1 Then
                                        Dim sNumpro As String = ""
                                        Dim sNombre As String = ""
                                        Dim y As Integer
                                        For y = 0 To tabla_produ.Rows.Count - 1
                                            sNumpro = Trim(tabla_produ.Rows(y).Item("CCODIGOP01"))
                                            sNombre = Trim(tabla_produ.Rows(y).Item("CNOMBREP01"))
                                        Next y
                                        If MessageBox.Show("La operación esta siendo utilizada en la orden: " & ssOrd & " Serie: " & sSerieOrd & vbCr & vbCr & "Con el Producto: " & sNumpro & " " & sNombre & vbCr & "Fecha Inicial de Producción: " & Inicial.ToString("dd/MM/yyyy") & " Ciclo Inicial: " & Trim(Str(iT_Inicial)) & vbCr & "Fecha Final  de  Producción: " & fFinal.ToString("dd/MM/yyyy") & " Ciclo Final: " & Trim(Str(itFin)) & vbCr & "Desea Programar la orden? " & vbCr & vbCr & "Nota: si responde que no, ningún cambio se realizara ... ", "Atención", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                                            Dim row_ As DataRow
                                            row_ = ORDENMOV.NewRow()
                                            row_.Item("IDENT") = iIdentOrd
                                            row_.Item("ORDEN") = sNumOrd
                                            row_.Item("FOLIO") = sNumFolio
                                            row_.Item("SERIE") = CInt(sSerieOrd)
                                            row_.Item("IDPRODU01") = CInt(sArticulo)
                                            row_.Item("CCODIGOP01") = sNumpro
                                            row_.Item("FECHA_INI") = dtFecha_InicialB
                                            row_.Item("TURNO_INI") = Turno_Final
                                            row_.Item("DIAS") = iDias
                                            row_.Item("TURNOS") = iTurno
                                            row_.Item("TURNO_EX") = TurnoEx
                                            row_.Item("DURHORAS") = DurHoras
                                            row_.Item("HORAS_EXT") = Horas_ext
                                            row_.Item("MAQUINA") = sMaqui_Ordenes
                                            row_.Item("MOLDE") = sMol_Ordenes
                                            row_.Item("BNOLABORAL") = BNoLaboral
                                            row_.Item("BMANTO") = BManto
                                            row_.Item("LENSAMBLE") = sL_Ensamble_Father
                                            row_.Item("PROCESO") = sProceso
                                            row_.Item("CODIGO") = sCodigo_C
                                            row_.Item("PADRE") = sPadre
                                            row_.Item("Idturno") = idTurn
                                            row_.Item("RevisadoT") = 0
                                            row_.Item("RevisadoMM") = 0
                                            ORDENMOV.Rows.Add(row_)
                                            CAN_BOOL = 1
                                            SCAN_ON = 5
                                        Else
                                            Return "11"
                                        End If
                                    Else
                                        MessageBox.Show("No se encontro el producto en el catalgo de Productos...", "Atención", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                        Return "10"
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            Next
            ' With no run marked, "1" is returned. Otherwise CAN_BOOL comes back as text, "1" or
            ' "3", so "1" also means every conflict shown was accepted.
            If CAN_BOOL = 0 Then
                Return "1"
            End If
            Return CAN_BOOL
        End With
    End Function
#End Region

End Class
End Namespace
