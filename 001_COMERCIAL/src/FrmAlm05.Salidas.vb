' Records a production stock exit. It saves the grid rows as a transaction, then posts a document
' through the SDK. On success it adjusts lot balances, reservations, layer links and the
' planning's Salida_act totals. buscaSusti and dTotalDistri both read lSustitutos: the first
' returns only the first matching entry, and the second sums every match. Salidas returns the SDK
' result, or -1 when any step throws.
Namespace COMERCIAL
Partial Public Class FrmAlm05
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns 1 and fills sCodHijo and dCantidad from the first lSustitutos entry whose sCodigoP
    ''' equals sCodPadre. Returns 0 and leaves both ByRef arguments untouched when nothing matches
    ''' or the list is empty.
    ''' </summary>
    Public Function buscaSusti(ByVal sCodPadre As String, ByRef sCodHijo As String, ByRef dCantidad As Double) As Integer
        '0Padre,1Hijo,2Cantidad
        buscaSusti = 0
        If lSustitutos.Count > 0 Then
            For g = 0 To lSustitutos.Count - 1
                If lSustitutos(g).sCodigoP = sCodPadre Then
                    buscaSusti = 1
                    sCodHijo = lSustitutos(g).sCodigoH
                    dCantidad = lSustitutos(g).dCantidad
                    ' Later entries with the same parent are ignored here, while dTotalDistri adds
                    ' them all.
                    Exit For
                End If
            Next
        End If
    End Function
    Public Function Salidas() As Integer
        Try
            Dim iResult As Long, iCodDoct As Integer
            Dim tLlaveDoc As SDK_ADMW.tLlaveDocto
            tLlaveDoc = New SDK_ADMW.tLlaveDocto

            Dim sCodC As String = sCodConS
            Dim dtFecha As Date = dtpfechaMov.Value
            ' The same field is passed to guardarTransaccion and is checked again below to choose
            ' between adding and subtracting quantities.
            tipoMovimiento = "Salida"
            iclsFuncionesSDK.guardarTransaccion(dtFecha.ToString("dd/MM/yyyy"), sCodC, DgvSalidas, "PRODUCCION", 0, "(Ninguno)", "", 1, 0, 8, "", 0, 1, tipoMovimiento, "MP", 1, "")
            ' The highest iddocto is taken as the id of the transaction just saved and is passed
            ' to documentoAltonivel.
            iCodDoct = CInt(iclsDevuelveDts.DevuelveValor("TOP 1 iddocto", "transacciodocto", "ORDER BY iddocto desc", "S").Trim)
            iclsFuncionesSDK.iniciaSDK()
            iResult = CLng(iclsFuncionesSDK.documentoAltonivel(iclsFuncionesSDK.FechaSDK(dtFecha), sCodC, DgvSalidas, "PRODUCCION", 0, "(Ninguno)", "", 1, 1, 0, "", 0, 0, iCodDoct, 0, "", 1))
            iclsFuncionesSDK.terminaSDK()
            ' Only a zero result runs the lot, layer and planning updates. Results 2627 and
            ' -2147217873 offer a retry by re-enabling tsbGuardar, and any other value is simply
            ' returned.
            If iResult = 0 Then
                If lstCapas.Count > 0 Then
                    For Each loteCapa As clsCapas In lstCapas
                        ConsultaParametros.Ejecuta("insert into tblcapamov(ordprod,cidcapa)" & _
                                                   "values(?,?)", loteCapa.sOrdProd & "", loteCapa.iIdCapas)
                    Next
                    ' Clearing the list after inserting keeps the same layers from being linked
                    ' again on the next save.
                    lstCapas.Clear()
                End If
                iclsFuncionesSDK.actualizaPlaneacion(DgvSalidas, iDecimalesUnidades)
                Dim iCalcula As Double
                Dim iProducto As Integer
                Dim sLotePP As String
                Dim sCampoAlmacen As String, sCampoProducto As String
                For iProducto = 0 To DgvSalidas.RowCount - 1
                    iCalcula = 0
                    If sTipoSistema = "AdminPAQ" Then
                        ' Product and warehouse codes from the row become internal ids, read from
                        ' the AdminPAQ tables or the adm tables. Each lookup yields "NULL" when no
                        ' row exists.
                        sCampoProducto = ConsultaParametros.Valor("SELECT cidprodu01 FROM mgw10005 WHERE ccodigop01=?", "NULL", DgvSalidas.Item("codigo", iProducto).Value & "")
                    Else
                        sCampoProducto = ConsultaParametros.Valor("SELECT CIDPRODUCTO FROM admProductos WHERE CCODIGOPRODUCTO=?", "NULL", DgvSalidas.Item("codigo", iProducto).Value & "")
                    End If
                    If sTipoSistema = "AdminPAQ" Then
                        sCampoAlmacen = ConsultaParametros.Valor("SELECT cidalmacen FROM mgw10003 WHERE ccodigoa01=?", "NULL", DgvSalidas.Item("almacen", iProducto).Value & "")
                    Else
                        sCampoAlmacen = ConsultaParametros.Valor("SELECT cidalmacen FROM admAlmacenes WHERE ccodigoalmacen=?", "NULL", DgvSalidas.Item("almacen", iProducto).Value & "")
                    End If
                    ' Reads the current units of the row's lot (Column23) for that product and
                    ' warehouse, or "NULL" when the lot row is missing.
                    sLotePP = ConsultaParametros.Valor("SELECT Cunidades FROM acumuladolotestk WHERE Cidprodu01=" & sCampoProducto & " and Lote=? and Cidalmacen=" & sCampoAlmacen, "NULL", DgvSalidas.Item("Column23", iProducto).Value & "")
                    If sLotePP <> "NULL" Then
                        If tipoMovimiento = "Entrada" Then
                            iCalcula = CDbl(sLotePP) + CDbl(DgvSalidas.Item("cant", iProducto).Value)
                        Else
                            ' For an exit the quantity is subtracted, so a balance of 50 with cant
                            ' 8 becomes 42.
                            iCalcula = CDbl(sLotePP) - CDbl(DgvSalidas.Item("cant", iProducto).Value)
                        End If
                        ' With Column4 empty, the lot balance is overwritten directly. Otherwise
                        ' reservations are released first.
                        If DgvSalidas.Item("Column4", iProducto).Value = "" Then
                            If sTipoSistema = "AdminPAQ" Then
                                ' AdminPAQ takes the {^yyyy/MM/dd} date literal, while the other
                                ' system takes a quoted yyyyMMdd string.
                                ConsultaParametros.Ejecuta("UPDATE acumuladolotestk SET Cunidades=" & iCalcula & ",Ufentrada=" & dtFecha.ToString("{^yyyy/MM/dd}") & "WHERE Cidprodu01=" & sCampoProducto & " and Lote=? and Cidalmacen=" & sCampoAlmacen, DgvSalidas.Item("Column23", iProducto).Value & "")
                            Else
                                ConsultaParametros.Ejecuta("UPDATE acumuladolotestk SET Cunidades=" & iCalcula & ",Ufentrada='" & dtFecha.ToString("yyyyMMdd") & "' WHERE Cidprodu01=" & sCampoProducto & " and Lote=? and Cidalmacen=" & sCampoAlmacen, DgvSalidas.Item("Column23", iProducto).Value & "")
                            End If
                        Else
                            Dim dReservado As Double = 0
                            Dim dtRservados As DataTable
                            ' Column23 also serves as the idplanea key for looking up reservations
                            ' in tblreservado.
                            dtRservados = iclsDevuelveDts.DevuelveDTS("lote,cantidad", "tblreservado", "where idplanea=" & DgvSalidas.Item("Column23", iProducto).Value, 0).Tables(0)
                            For g = 0 To dtRservados.Rows.Count - 1
                                ' Each reserved lot is reduced by its reserved quantity, filtered
                                ' only by lot and product.
                                ConsultaParametros.Ejecuta("update acumuladolotestk set  cunidades = cunidades-" & dtRservados(g).Item(1) & " where lote=? and Cidprodu01=" & sCampoProducto, dtRservados(g).Item(0) & "")
                                dReservado += CDbl(dtRservados(g).Item(1))
                            Next
                            ' Reserved units are added back before the exit is applied. For
                            ' example, balance 50, reserved 10 and cant 8 give 52.
                            iCalcula = (CDbl(sLotePP) + dReservado) - CDbl(DgvSalidas.Item("cant", iProducto).Value)
                            If sTipoSistema = "AdminPAQ" Then
                                ConsultaParametros.Ejecuta("UPDATE acumuladolotestk SET Cunidades=" & iCalcula & ",Ufentrada=" & dtFecha.ToString("{^yyyy/MM/dd}") & "WHERE Cidprodu01=" & sCampoProducto & " and Lote=? and Cidalmacen=" & sCampoAlmacen, DgvSalidas.Item("Column23", iProducto).Value & "")
                            Else
                                ConsultaParametros.Ejecuta("UPDATE acumuladolotestk SET Cunidades=" & iCalcula & ",Ufentrada='" & dtFecha.ToString("yyyyMMdd") & "' WHERE Cidprodu01=" & sCampoProducto & " and Lote=? and Cidalmacen=" & sCampoAlmacen, DgvSalidas.Item("Column23", iProducto).Value & "")
                            End If
                        End If
                    Else
                        ' When the grid's lot row does not exist, reserved lots are still reduced,
                        ' here also filtered by warehouse, but no balance is written for the
                        ' grid's lot.
                        If DgvSalidas.Item("Column4", iProducto).Value <> "" Then
                            Dim dtRservados As DataTable
                            dtRservados = iclsDevuelveDts.DevuelveDTS("lote,cantidad", "tblreservado", "where idplanea=" & DgvSalidas.Item("Column23", iProducto).Value, 0).Tables(0)
                            For g = 0 To dtRservados.Rows.Count - 1
                                ConsultaParametros.Ejecuta("update acumuladolotestk set  cunidades = cunidades-" & dtRservados(g).Item(1) & " where lote=? and Cidprodu01=" & sCampoProducto & " and Cidalmacen=" & sCampoAlmacen, dtRservados(g).Item(0) & "")
                            Next
                        End If
                    End If
                Next
                ' Only when setting 42 for document type 102 equals 2 are the Salida_act totals
                ' updated, once for each id in lIdentMov.
                If CDbl(iclsDevuelveDts.DevuelveValor("valor", "tblconfiguraciontk", "WHERE ident=42 AND ctipodoc=102", "S").Trim) = 2 Then
                    For Each sCodMovi As Integer In lIdentMov
                        Dim SalidaAct As Double
                        Dim sProducto As String = iclsDevuelveDts.DevuelveValor("Salida_act", "planea_produccion", " WHERE Ident=" & sCodMovi, "S")
                        Dim sProductoAct As String
                        If sTipoSistema = "AdminPAQ" Then
                            sProductoAct = iclsDevuelveDts.DevuelveValor("ccodigop01", "planea_produccion INNER JOIN mgw10005 ON planea_produccion.idprodu01=mgw10005.cidprodu01", "WHERE ident=" & sCodMovi, "S").Trim
                        Else
                            sProductoAct = iclsDevuelveDts.DevuelveValor("CCODIGOPRODUCTO", "planea_produccion INNER JOIN admProductos ON planea_produccion.idprodu01=admProductos.CIDPRODUCTO", "WHERE ident=" & sCodMovi, "S").Trim
                        End If
                        ' A missing Salida_act counts as 0.
                        If sProducto = "NULL" Then
                            SalidaAct = 0
                        Else
                            SalidaAct = CDbl(sProducto)
                        End If
                        If tipoMovimiento = "Entrada" Then
                            SalidaAct -= dTotalDistri(sProductoAct)
                        Else
                            ' For an exit, the sum of all substitute quantities for the planning's
                            ' product code is added. For example, Salida_act 5 with substitutes 2
                            ' and 3 becomes 10.
                            SalidaAct += dTotalDistri(sProductoAct)
                        End If
                        iclsManttoTablas.operacion("UPDATE planea_produccion SET Salida_act =" & SalidaAct & " WHERE Ident =" & sCodMovi)
                    Next
                End If

            ElseIf iResult = 2627 Or iResult = -2147217873 Then
                ' Confirming re-enables the save button so the user can try again. Cancelling
                ' leaves it as it is.
                If MsgBox("Deseas realizar nuevamente la operación de guardar....", MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel, Nothing) = MsgBoxResult.Ok Then
                    tsbGuardar.Enabled = True
                End If
            End If
            Salidas = iResult
            Dim currentProcess As System.Diagnostics.Process = System.Diagnostics.Process.GetCurrentProcess()
            ' Passing -1 for both sizes asks Windows to trim the process working set.
            SetProcessWorkingSetSize(currentProcess.Handle, &HFFFFFFFF, &HFFFFFFFF)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            ' Any exception shows its message and returns -1. Updates already run before the
            ' failure stay in place.
            Salidas = -1
        End Try
    End Function
    ''' <summary>
    ''' Sums dCantidad over every lSustitutos entry whose sCodigoP equals sCodP, giving 0 when none
    ''' match.
    ''' </summary>
    Private Function dTotalDistri(ByRef sCodP As String) As Double
        dTotalDistri = 0
        For Each dcontrolS As cSustitutos In lSustitutos
            If dcontrolS.sCodigoP = sCodP Then
                dTotalDistri += dcontrolS.dCantidad
            End If
        Next
    End Function
End Class
End Namespace
