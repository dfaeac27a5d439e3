' Keeps lot stock totals and production-planning counters in step with the movement lines of a
' DataGridView, and registers a movement through the SDK_ADMW functions. AcumuladoExistencias
' walks each grid row. It adjusts or creates the row's acumuladolotestk entry, then updates the
' Ent_prod or Salida_act counter of the planea_produccion row whose Ident is the row's lot.
' actualizaPlaneacion rewrites Salida_act in planea_produccion or planeaseries from the same kind
' of grid. Both methods read the movement direction from OdbConnection.tipoMovimiento, and
' AcumuladoExistencias reads the SQL dialect from OdbConnection.sTipoSistema, so both must be set
' before the call. movimientosAltoNivel pads its text fields with f_RellenaConBlancos, whose
' padding f_QuitaCaracterNulo strips again.
Imports System.Text
Imports Microsoft.Office.Interop
Namespace COMERCIAL
Partial Public Class ClsFuncionesSDK


    ''' <summary>
    ''' Row by row, adds ("Entrada") or subtracts each line's quantity on the stock total for its
    ''' product and lot, then adds it to the planning counter for that lot. Each statement runs on
    ''' its own. An exception stops the loop at that row, but rows already processed keep their
    ''' updates.
    ''' </summary>
    Public Sub AcumuladoExistencias(ByRef dgvMovimientos As DataGridView)
        Try
            ' Read once so that every row of the same call is stamped with the same server date.
            Dim fechaserver As Date = iclsLlenaControl.FechaServer
            ' The lines' quantity and order as the product-entry grids name them (FrmAlm05's with Auto).
            Dim sCant As String = If(dgvMovimientos.Columns.Contains("CantAuto"), "CantAuto", "cant")
            Dim sOrden As String = If(dgvMovimientos.Columns.Contains("Column5Auto"), "Column5Auto", "Column5")
            For movimiento As Integer = 0 To dgvMovimientos.RowCount - 1
                Dim dato As String = ""
                Dim cantexistencia As Double = 0

                Dim idprod As String = dgvMovimientos.Item("idProd1", movimiento).Value
                ' The product id is concatenated into the SQL and the lot goes in as a parameter.
                ' A "NULL" result is treated as no stock row for that product and lot.
                dato = ConsultaParametros.Valor("SELECT Cunidades FROM acumuladolotestk WHERE Cidprodu01=" & dgvMovimientos.Item("idProd1", movimiento).Value & " and Lote=?", "NULL", Convert.ToString(dgvMovimientos.Item("lote2", movimiento).Value))
                If dato <> "NULL" Then
                    'tipoMovimiento
                    If OdbConnection.tipoMovimiento = "Entrada" Then
                        ' Example: a stored Cunidades of "10" with a line quantity of 3 gives 13
                        ' on an entry and 7 on any other movement type.
                        cantexistencia = CDbl(dato) + CDbl(dgvMovimientos.Item(sCant, movimiento).Value)
                    Else
                        cantexistencia = CDbl(dato) - CDbl(dgvMovimientos.Item(sCant, movimiento).Value)
                    End If

                    ' Only the date literal differs by system: AdminPAQ gets an unquoted
                    ' {^yyyy/MM/dd} literal, and the other system gets a quoted yyyyMMdd string.
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        ConsultaParametros.Ejecuta("UPDATE acumuladolotestk SET Cunidades=" & cantexistencia & ",Ufentrada=" & fechaserver.ToString("{^yyyy/MM/dd}") & " WHERE Cidprodu01=" & dgvMovimientos.Item("idProd1", movimiento).Value & " and Lote=?", Convert.ToString(dgvMovimientos.Item("lote2", movimiento).Value))
                    Else
                        ConsultaParametros.Ejecuta("UPDATE acumuladolotestk SET Cunidades=" & cantexistencia & ",Ufentrada='" & fechaserver.ToString("yyyyMMdd") & "' WHERE Cidprodu01=" & dgvMovimientos.Item("idProd1", movimiento).Value & " and Lote=?", Convert.ToString(dgvMovimientos.Item("lote2", movimiento).Value))
                    End If


                Else
                    ' A missing stock row is created only for entries. For any other movement
                    ' type, a lot with no row leaves the stock table untouched and goes straight
                    ' on to planning.
                    If OdbConnection.tipoMovimiento = "Entrada" Then
                        Dim idalmacen As Integer = 4
                        Dim precio As String = dgvMovimientos.Item(sOrden, movimiento).Value
                        ' Keeps the text after the first ">". Example: "120XY>P" gives "P".
                        ' Without a ">", IndexOf returns -1, so the whole string is kept.
                        precio = precio.Substring(precio.IndexOf(">") + 1)
                        If precio = "P" Then
                            ' Takes the characters of the order column before the trimmed Clave
                            ' returned for ident 3. Example: "120XY>P" with a Clave of "XY" gives
                            ' "120", which is then used as the document folio.
                            Dim numero As String = Mid(dgvMovimientos.Item(sOrden, movimiento).Value, 1, dgvMovimientos.Item(sOrden, movimiento).Value.ToString.IndexOf(iclsDevuelveDts.DevuelveValor("Clave", "tblconceptostk", "WHERE ident=3 AND ctipodoc=1000", "S").Trim))
                            Dim numclie As String
                            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                                numclie = iclsDevuelveDts.DevuelveValor("Ccodigoc01", "tblconfiguraciontk INNER JOIN Mgw10002 ON tblconfiguraciontk.valor = mgw10002.cidclien01 INNER JOIN MGW10008 ON  Mgw10002.Cidclien01=Mgw10008.Cidclien01", "WHERE ident=25 AND Ciddocum02=2 and Cfolio=" & numero, "S").Trim
                            Else
                                numclie = iclsDevuelveDts.DevuelveValor("CCODIGOCLIENTE", "tblconfiguraciontk INNER JOIN admClientes ON tblconfiguraciontk.valor = admClientes.CIDCLIENTEPROVEEDOR INNER JOIN admDocumentos ON admClientes.CIDCLIENTEPROVEEDOR=admDocumentos.CIDCLIENTEPROVEEDOR", "WHERE ident=25 AND CIDDOCUMENTODE=2 and Cfolio=" & numero, "S").Trim
                            End If
                            ' With an order marked "P", the warehouse id becomes 5 when the
                            ' configured client lookup finds a document with that folio, and 3
                            ' otherwise. Unmarked orders get 2.
                            If numclie <> "NULL" Then
                                idalmacen = 5
                            Else
                                idalmacen = 3
                            End If
                        Else
                            idalmacen = 2
                        End If

                        ' The new row starts with Cunidades equal to the line quantity. Fechae,
                        ' Ufentrada and Ufsalida all take the server date, Cidalmacen takes the id
                        ' chosen above, and the last three columns are 0.
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            ConsultaParametros.Ejecuta("INSERT INTO acumuladolotestk (Cidprodu01,Cunidades,lote,Fechae,Ufentrada,Ufsalida,Disponible,Existencia,Cidalmacen,excedente) value (" & dgvMovimientos.Item("idProd1", movimiento).Value & "," & CDbl(dgvMovimientos.Item(sCant, movimiento).Value) & ",?," & fechaserver.ToString("{^yyyy/MM/dd}") & "," & fechaserver.ToString("{^yyyy/MM/dd}") & "," & fechaserver.ToString("{^yyyy/MM/dd}") & "," & idalmacen & ",0,0,0)", Convert.ToString(dgvMovimientos.Item("lote2", movimiento).Value))
                        Else
                            ConsultaParametros.Ejecuta("INSERT INTO acumuladolotestk (Cidprodu01,Cunidades,lote,Fechae,Ufentrada,Ufsalida,Disponible,Existencia,Cidalmacen,excedente) values (" & dgvMovimientos.Item("idProd1", movimiento).Value & "," & CDbl(dgvMovimientos.Item(sCant, movimiento).Value) & ",?,'" & fechaserver.ToString("yyyyMMdd") & "','" & fechaserver.ToString("yyyyMMdd") & "','" & fechaserver.ToString("yyyyMMdd") & "'," & idalmacen & ",0,0,0)", Convert.ToString(dgvMovimientos.Item("lote2", movimiento).Value))
                        End If

                    End If
                End If


                Dim planeacion As Double = 0
                Dim ver As String
                Dim sPlaneacion As String
                ver = dgvMovimientos.Item(If(dgvMovimientos.Columns.Contains("ProductoAuto"), "ProductoAuto", "descrip"), movimiento).Value
                If OdbConnection.tipoMovimiento = "Entrada" Then
                    ' The lot value doubles as the planning Ident through CInt, so a non-numeric
                    ' lot throws and ends the whole loop in the Catch.
                    sPlaneacion = ConsultaParametros.Valor("SELECT Ent_prod FROM planea_produccion WHERE Ident=?", "NULL", CInt(dgvMovimientos.Item("lote2", movimiento).Value))
                Else
                    sPlaneacion = ConsultaParametros.Valor("SELECT Salida_act FROM planea_produccion WHERE Ident=?", "NULL", CInt(dgvMovimientos.Item("lote2", movimiento).Value))

                End If
                ' Normalizes both a stored zero and a missing row to 0 before the line quantity is
                ' added.
                If sPlaneacion = "0" Or sPlaneacion = "NULL" Then
                    planeacion = 0
                Else
                    planeacion = CDbl(sPlaneacion)
                End If
                ' The quantity is always added here. Direction only decides which counter
                ' (Ent_prod or Salida_act) receives the sum.
                planeacion = planeacion + CDbl(dgvMovimientos.Item(sCant, movimiento).Value)

                If OdbConnection.tipoMovimiento = "Entrada" Then
                    ConsultaParametros.Ejecuta("UPDATE planea_produccion SET Ent_prod =" & planeacion & " WHERE Ident =?", CInt(dgvMovimientos.Item("lote2", movimiento).Value))
                Else
                    ConsultaParametros.Ejecuta("UPDATE planea_produccion SET Salida_act =" & planeacion & " WHERE Ident =?", CInt(dgvMovimientos.Item("lote2", movimiento).Value))
                    ' On any non-entry movement, the quantity is also taken back off Ent_prod when
                    ' Ent_prod is positive. Example: Ent_prod 10 and Salida_act 2 with a line of 4
                    ' give Salida_act 6 and Ent_prod 6.
                    Dim liquidar As Double = ConsultaParametros.Valor("SELECT Ent_prod FROM planea_produccion WHERE Ident =?", "0", CInt(dgvMovimientos.Item("lote2", movimiento).Value))
                    If liquidar > 0 Then
                        ConsultaParametros.Ejecuta("UPDATE planea_produccion SET Ent_prod =" & liquidar - CDbl(dgvMovimientos.Item(sCant, movimiento).Value) & " WHERE Ident =?", CInt(dgvMovimientos.Item("lote2", movimiento).Value))
                    End If
                End If
                planeacion = 0
            Next
        Catch ex As Exception
            ' Errors surface only as a message box. The caller gets no exception, so it cannot
            ' tell whether every row was applied.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes Salida_act on the planning row each grid line points to, moving it down by the
    ''' line quantity on entries and up on other movements. Where a conversion factor exists, it
    ''' first rewrites the line's Cantidad cell. iDecimal is the rounding precision used when a line
    ''' lists several planning rows.
    ''' </summary>
    Public Sub actualizaPlaneacion(ByRef dgvMovimientos As DataGridView, ByVal iDecimal As Integer)

        Try
            Dim dato As String
            Dim nuevosalida As Double
            ' The line's planning row is where guardarTransaccion keeps the movement's lote: lote2 in the
            ' finished-goods layout of the lines, Column23 in the raw-material one, whose series mark
            ' (cseries) 1 names a row of planea_produccion (a first series), else one of planeaseries.
            Dim sIdent As String = If(dgvMovimientos.Columns.Contains("lote2"), "lote2", "Column23")
            For movimiento As Integer = 0 To dgvMovimientos.RowCount - 1
                ' The trimmed product code is looked up in unidad_conversion. "NULL" means the
                ' product has no factor.
                Dim partFactor = iclsDevuelveDts.DevuelveValor("factconv", "unidad_conversion", "WHERE Codigop='" & dgvMovimientos.Item("codigo", movimiento).Value.ToString.Trim & "'", "S")
                If partFactor <> "NULL" AndAlso dgvMovimientos.Columns.Contains("Sumas") Then
                    ' Example: a Sumas of 24 with a factor of 12 sets Cantidad to 2. Without a
                    ' Sumas column, Cantidad is left as it is.
                    dgvMovimientos.Item("Cantidad", movimiento).Value = CDbl(dgvMovimientos.Item("Sumas", movimiento).Value) / CDbl(partFactor)
                End If
                dato = dgvMovimientos.Item(sIdent, movimiento).Value
                ' A comma in the ident cell means the line covers several planning rows, such as
                ' "15,16". Each part is used as a planea_produccion Ident.
                If dgvMovimientos.Item(sIdent, movimiento).Value.ToString.Contains(",") Then
                    Dim enteros = Split(dgvMovimientos.Item(sIdent, movimiento).Value, ",")
                    Dim fsum As Double = 0

                    'hacer la sumatoria de los totales en las salida de planeacion
                    For j = 0 To enteros.Length - 1
                        ' Each pending amount (Cantidad minus Salida_act) is added and rounded to
                        ' iDecimal places through FormatNumber, with no grouping separators,
                        ' before being converted back to Double.
                        fsum = CDbl(FormatNumber(fsum + CDbl(iclsDevuelveDts.DevuelveValor("Sum(Cantidad-Salida_act)", "planea_produccion ", "WHERE ident=" & enteros(j), "S").Trim), iDecimal, TriState.False, TriState.False, TriState.False))
                    Next
                    ' Every listed Ident receives the same value: cantidad1 of the line, reduced
                    ' by cant on an entry.
                    For campo = 0 To enteros.Length - 1
                        dato = CDbl(dgvMovimientos.Item("cantidad1", movimiento).Value)
                        If dato = "NULL" Then
                            nuevosalida = 0
                        Else
                            nuevosalida = dato
                        End If
                        If OdbConnection.tipoMovimiento = "Entrada" Then
                            nuevosalida = nuevosalida - CDbl(dgvMovimientos.Item("cant", movimiento).Value)
                        Else
                        End If
                        iClsManttoTablas.operacion("UPDATE planea_produccion SET Salida_act =" & nuevosalida & " WHERE Ident =" & enteros(campo))
                        nuevosalida = 0
                    Next
                Else
                    ' Chooses the table holding the counter. A series mark of "1", or a negative
                    ' seccion on the planea_produccion row, means planea_produccion; anything else
                    ' means planeaseries. A missing planea_produccion row makes the CInt of
                    ' seccion fail, ending the loop in the Catch.
                    If dgvMovimientos.Columns.Contains("cseries") AndAlso Trim(dgvMovimientos.Item("cseries", movimiento).Value) = "1" Then
                        dato = iclsDevuelveDts.DevuelveValor("Salida_act", "planea_produccion", " WHERE Ident=" & dgvMovimientos.Item(sIdent, movimiento).Value, "S")
                    ElseIf CInt(iclsDevuelveDts.DevuelveValor("seccion", "planea_produccion", " WHERE Ident=" & dgvMovimientos.Item(sIdent, movimiento).Value, "S")) < 0 Then
                        dato = iclsDevuelveDts.DevuelveValor("Salida_act", "planea_produccion", " WHERE Ident=" & dgvMovimientos.Item(sIdent, movimiento).Value, "S")
                    Else
                        dato = iclsDevuelveDts.DevuelveValor("Salida_act", "planeaseries", " WHERE Ident=" & dgvMovimientos.Item(sIdent, movimiento).Value, "S")
                    End If
                    If dato = "NULL" Then
                        nuevosalida = 0
                    Else
                        nuevosalida = dato
                    End If
                    ' Example: a stored Salida_act of 50 with a cant of 5 becomes 45 for "Entrada"
                    ' or "EntradaDistri", and 55 for any other movement type.
                    If OdbConnection.tipoMovimiento = "Entrada" Then
                        nuevosalida = nuevosalida - CDbl(dgvMovimientos.Item("cant", movimiento).Value)
                    ElseIf OdbConnection.tipoMovimiento = "EntradaDistri" Then
                        nuevosalida = nuevosalida - CDbl(dgvMovimientos.Item("cant", movimiento).Value)
                    Else
                        nuevosalida = nuevosalida + CDbl(dgvMovimientos.Item("cant", movimiento).Value)
                    End If
                    ' Repeats the same table test as the read, so the new value goes back to the
                    ' table it was read from.
                    If dgvMovimientos.Columns.Contains("cseries") AndAlso Trim(dgvMovimientos.Item("cseries", movimiento).Value) = "1" Then
                        iClsManttoTablas.operacion("UPDATE planea_produccion SET Salida_act =" & nuevosalida & " WHERE Ident =" & dgvMovimientos.Item(sIdent, movimiento).Value)
                    Else
                        If CInt(iclsDevuelveDts.DevuelveValor("seccion", "planea_produccion", " WHERE Ident=" & dgvMovimientos.Item(sIdent, movimiento).Value, "S")) < 0 Then
                            iClsManttoTablas.operacion("UPDATE planea_produccion SET Salida_act =" & nuevosalida & " WHERE Ident =" & dgvMovimientos.Item(sIdent, movimiento).Value)
                        Else
                            iClsManttoTablas.operacion("UPDATE planeaseries SET Salida_act =" & nuevosalida & " WHERE Ident =" & dgvMovimientos.Item(sIdent, movimiento).Value)
                        End If
                    End If
                    nuevosalida = 0
                End If
            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Builds an SDK_ADMW.tMovimiento from the local values set below and registers it under
    ''' document iddocum through SDK_ADMW.fAltaMovimiento, returning the SDK's result code.
    ''' </summary>
    Public Function movimientosAltoNivel(ByVal iddocum As Long, ByVal nummov As String, ByVal idprod As String, ByVal idalmacen As String,
                                         ByVal cant As String, ByVal precio As String, ByVal costo As String, ByVal neto As String,
                                         ByVal impuesto1 As String, ByVal porcent1 As String, ByVal impuesto2 As String, ByVal porcent2 As String,
                                         ByVal ctotal As String, ByVal idmovto2 As String, ByVal unidad5 As String, ByVal textext1 As String,
                                         ByVal textoext2 As String, ByVal textoext3 As String, ByVal importe1 As String, ByVal importe2 As String,
                                         ByVal importe3 As String, ByVal importe4 As String, ByVal scmovto As String, ByVal partida As String,
                                         ByVal cIdunidad As String) As Long
        Dim utfcode As New UTF8Encoding
        Dim Resultado As Long
        'Datos del movimiento
        Dim movimiento As SDK_ADMW.tMovimiento
        Dim sCodigoProducto As String = "001"
        Dim sCodigoAlmacen As String = ""
        Dim sObservaMovimiento As String = "501004"
        Dim sReferenciaMovimiento As String = "Prueba 1"
        Dim iConsecutivoMovimiento As Integer = 4902
        Dim iCostoMovimiento As Double = 9.21
        Dim iPrecioMovimiento As Double = 0
        Dim iUnidadesMovimiento As Double = 5

        Dim ilIDDocumento As Long
        Dim lIDMovimiento As Long
        Dim iTam As Short

        'RellenaConBlancos
        iTam = 20
        ' The widths 20, 10, 30 and 20 give each text field that total length, including the
        ' trailing Chr(0) that f_RellenaConBlancos appends.
        sCodigoProducto = f_RellenaConBlancos(sCodigoProducto, iTam)

        iTam = 10
        sCodigoAlmacen = f_RellenaConBlancos(sCodigoAlmacen, iTam)

        iTam = 30
        sObservaMovimiento = f_RellenaConBlancos(sObservaMovimiento, iTam)

        iTam = 20
        sReferenciaMovimiento = f_RellenaConBlancos(sReferenciaMovimiento, iTam)
        'Datos del movimiento
        movimiento.aConsecutivo = iConsecutivoMovimiento
        movimiento.aCosto = iCostoMovimiento
        movimiento.aPrecio = iPrecioMovimiento
        movimiento.aUnidades = iUnidadesMovimiento
        movimiento.aCodProdSer = sCodigoProducto
        movimiento.aCodAlmacen = sCodigoAlmacen
        movimiento.aReferencia = sReferenciaMovimiento

        ilIDDocumento = 0
        ' iddocum is narrowed with CInt, so an id beyond the Integer range throws
        ' OverflowException here.
        Resultado = SDK_ADMW.fAltaMovimiento(CInt(iddocum), ilIDDocumento, movimiento)
        'iddocum --> Id del documento obtenido en la función fAltaDocumento
        movimientosAltoNivel = Resultado
        Return movimientosAltoNivel
    End Function
    ''' <summary>
    ''' Trims aCadena, pads it with spaces to aTamanio - 1 characters, and ends it with Chr(0).
    ''' Example: "001" with 20 gives iRelleno 16, so the result is "001", then 16 spaces, then
    ''' Chr(0), 20 characters in all. The trimmed text must be shorter than aTamanio, or Left$ gets
    ''' a negative length. Because aCadena is ByRef, the caller's variable is overwritten with the
    ''' padded value as well.
    ''' </summary>
    Public Function f_RellenaConBlancos(ByRef aCadena As String, ByRef aTamanio As Short) As String

        Dim sEspacios As String
        Dim iRelleno As Integer
        sEspacios = Space(aTamanio)

        iRelleno = aTamanio - Len(Trim(aCadena)) - 1

        aCadena = Trim$(aCadena) & Left$(sEspacios, iRelleno) & Chr(0)

        f_RellenaConBlancos = aCadena

    End Function
    ''' <summary>
    ''' Undoes f_RellenaConBlancos: each Chr(0) becomes a space and the result is trimmed. Example:
    ''' "001", 16 spaces and Chr(0) come back as "001". The argument is ByRef but is not changed.
    ''' </summary>
    Public Function f_QuitaCaracterNulo(ByRef aCadena As String) As String

        Dim sCad As String
        sCad = Replace(aCadena, Chr(0), " ")
        f_QuitaCaracterNulo = Trim$(sCad)

    End Function


End Class
End Namespace
