' Validates the prices and quantities of the order loaded in DgvPedidos before it is released, and
' records the order's tracking state. clienteStock and listaPrecio walk the grid rows, excluding
' the last grid row. They compare each price with the product catalogue or with the client's
' special price list and return a Byte code that tells the caller which check failed. listaPrecio
' calls factor to check quantities against packing factors, and flags in tblconfiguraciontk choose
' which checks run. seguimientos writes the current state to Seguimiento and appends a history
' row, busca totals quantities per product and warehouse in the shared arreglo, and termina and
' the toolbar handlers reset the form or start BackgroundWorker1.
Imports LORLEREL.Distribucion
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Namespace COMERCIAL
Partial Public Class FrmVts01
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns 3 when the user answers Yes for a zero-priced row, stopping the scan there. Returns
    ''' 1 when some row's special price differs from its list price, and 0 otherwise.
    ''' </summary>
    Private Function clienteStock() As Byte
        Dim msj As Byte
        Dim s As String
        Dim idprod As Integer = 0
        Dim existe As Integer = 0
        Dim band As Byte
        Dim precio As Double
        If existe <> 1 Then
            s = ""
            band = 0
            For i As Integer = 0 To DgvPedidos.RowCount - 2
                If CInt(DgvPedidos.Rows(i).Cells("idlista").Value) = 0 Then
                    ' The special-price check below runs only for rows whose idlista is 0 and
                    ' where the user does not answer Yes.
                    If MsgBox("El precio del producto: " & DgvPedidos.Rows(i).Cells("ccodigop01").Value & " " & DgvPedidos.Rows(i).Cells("cnombrep01").Value & " tiene valor 0 ¿Deseas continuar?", vbYes & vbNo) = vbYes Then
                        msj = 3
                        GoTo salir
                    Else
                        ' The special price must fall within 2 of the row's preciomin..preciomax
                        ' range, e.g. min 10 and max 15 accept special prices from 8 to 17.
                        Dim Maximo As Double = CDbl(DgvPedidos.Rows(i).Cells("preciomax").Value) + 2
                        Dim Minimo As Double = CDbl(DgvPedidos.Rows(i).Cells("preciomin").Value) - 2
                        ' Maps the product code to its Mgw10005 id; the code is passed as a query
                        ' parameter, not concatenated.
                        idprod = ConsultaParametros.Valor("SELECT cidprodu01 FROM Mgw10005 WHERE ccodigop01 = ?", "NULL", "" & DgvPedidos.Rows(i).Cells("ccodigop01").Value)
                        'vefica que tenga precioespcial
                        If IClsDevuelveDts.DevuelveBand("precio_m", "lista", "WHERE cidclien01 =" & NumeroSql(TxtCodigo.Text) & "AND cidprodu01 =" & idprod & " AND precio_m BETWEEN " & Minimo & " AND " & Maximo) = 1 Then
                            ' The price is read again without the range filter and compared with
                            ' preciolista; mismatches are collected into one message instead of
                            ' stopping the loop.
                            precio = IClsDevuelveDts.DevuelveValor("precio_m", "lista", "WHERE cidclien01 =" & NumeroSql(TxtCodigo.Text) & "AND cidprodu01 =" & idprod)
                            If precio <> CDbl(DgvPedidos.Rows(i).Cells("preciolista").Value) Then
                                band = 1
                                s = s & DgvPedidos.Rows(i).Cells("ccodigop01").Value & " " & DgvPedidos.Rows(i).Cells("cnombrep01").Value & " Está diferente al precio Permitido " & " El precio para esté cliente: " & precio & Chr(13)
                            End If
                        End If
                    End If
                End If
            Next
            ' One message lists every mismatching row at once.
            If band = 1 Then
                MsgBox("El precio del producto " & s, MsgBoxStyle.Exclamation)
                msj = 1
            End If
        End If
salir:
        Return msj
    End Function
    ''' <summary>
    ''' Returns a code for the caller, 0 when no check failed. With config 18 on it compares against
    ''' the catalogue price cprecio1; otherwise it compares against the client's special price in
    ''' lista and stops at the first failing row.
    ''' </summary>
    Private Function listaPrecio() As Byte
        Dim idProd As Integer
        Dim cadena, cad2, cad3 As String
        Dim cont As Integer
        'variable control
        Dim validar As Boolean
        idProd = 0
        cont = 0
        cadena = ""
        cad2 = ""
        cad3 = ""
        listaPrecio = 0
        validar = IClsDevuelveDts.DevuelveValor("Validar", "tblconfiguraciontk", "WHERE ident = 18")

        Dim precio As Double
        Dim idfactor As Integer
        If validar = True Then
            For i As Integer = 0 To DgvPedidos.RowCount - 2
                idProd = DgvPedidos(1, i).Value
                precio = IClsDevuelveDts.DevuelveValor("cprecio1", "Mgw10005", "WHERE Cidprodu01=" & DgvPedidos("Idprod", i).Value)
                If precio = 0 Then
                    cadena = cadena & CStr(DgvPedidos(0, i).Value) & Chr(13) 'productos sin precio
                End If
                If precio <> DgvPedidos(7, i).Value Then
                    cad2 = cad2 & CStr(DgvPedidos(0, i).Value) & Chr(13) 'productos diferentes a lap
                End If
            Next

            If cadena <> "" Then
                MsgBox("Los siguentes productos no tienen precios en AdminPaq: " & Chr(13) & cadena, MsgBoxStyle.Exclamation)
                listaPrecio = 1
            End If
            ' Checked after the missing-price message, so code 2 replaces 1 when both lists are
            ' non-empty.
            If cad2 <> "" Then
                MsgBox("Los siguientes productos son diferentes a la lista de precio de AdminPaq" & Chr(13) & cad2, MsgBoxStyle.Exclamation)
                listaPrecio = 2
            End If

            ' With the packing check (ident 15) on, factor returning 3 (a product without packing
            ' factor) overrides the earlier codes; factor's code 2 leaves the result unchanged.
            validar = IClsDevuelveDts.DevuelveValor("Validar", "tblconfiguraciontk", "WHERE ident = 15")
            If validar = True Then
                idfactor = factor()
                If idfactor = 3 Then
                    listaPrecio = 3
                End If
            End If
        Else
            Dim p, c, m As String
            Dim clientes As Double

            For i As Integer = 0 To DgvPedidos.RowCount - 2
                idProd = DgvPedidos("Idprod", i).Value
                ' p holds the special price as text; "NULL" means lista has no row for this client
                ' and product.
                p = IClsDevuelveDts.DevuelveValor("precio_m", "lista", "WHERE cidclien01 =" & idCli & " AND cidprodu01 =" & idProd)
                clientes = DgvPedidos("preciolista", i).Value
                If p <> "NULL" Then
                    If p > 0 Then
                        ' Matching price: the optional approval-letter check (ident 17) and
                        ' packing check (ident 15) may stop with 4 or 5. Otherwise the result
                        ' becomes 1 and the loop goes on, so 1 stays unless a later row fails.
                        If clientes = p Then
                            validar = IClsDevuelveDts.DevuelveValor("Validar", "tblconfiguraciontk", "WHERE ident = 17")
                            If validar = True Then
                                c = IClsDevuelveDts.DevuelveValor("carta_a", "lista", "WHERE cidclien01 =" & idCli & " AND cidprodu01 =" & idProd)
                                ' A missing (NULL) or false carta_a counts as no approval letter.
                                If c = "NULL" Or c = "False" Then
                                    MsgBox("El producto :" & DgvPedidos("ccodigop01", i).Value & " no cuenta con carta de aprobación", MsgBoxStyle.Exclamation)
                                    listaPrecio = 4
                                    Exit Function
                                End If
                            End If
                            validar = IClsDevuelveDts.DevuelveValor("Validar", "tblconfiguraciontk", "WHERE ident = 15")
                            If validar = True Then
                                idfactor = factor()
                                ' factor returns 0 only when every quantity fits its packing
                                ' factor and every product has one.
                                If idfactor = 0 Then
                                    listaPrecio = 5
                                    Exit Function
                                End If
                            End If
                            listaPrecio = 1
                        Else
                            ' A special price that differs from the row's preciolista stops the
                            ' validation with 3.
                            MsgBox("El precio del producto: " & DgvPedidos("ccodigop01", i).Value & " del pedido es diferente a la lista de precio de LorrelinProd", MsgBoxStyle.Information)
                            listaPrecio = 3
                            Exit Function
                        End If
                    Else
                        ' The Yes/No answer is not read; a zero special price always ends with 6.
                        MsgBox("El precio del producto: " & DgvPedidos("ccodigop01", i).Value & " del pedido es 0 en la lista de precio de LorrelinProd", MsgBoxStyle.YesNo)
                        listaPrecio = 6
                        Exit Function
                    End If
                Else
                    ' No special price: with ident 16 on, any client other than the one stored in
                    ' its valor column goes through factor, and a result of 7 stops with 2.
                    validar = IClsDevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "WHERE ident = 16")
                    If validar = True Then
                        m = IClsDevuelveDts.DevuelveValor("valor", "tblconfiguraciontk", "WHERE ident = 16")
                        If idCli <> m Then
                            idfactor = factor()
                            If idfactor = 7 Then
                                listaPrecio = 2
                                Exit Function
                            End If
                        End If
                    End If
                End If
            Next

            If DgvPedidos.RowCount = cont Then

            End If
        End If
    End Function
    ''' <summary>
    ''' Returns 2 when some quantity is not a whole multiple of its packing factor cimporte01.
    ''' Returns 3 when there is no such row but some product has no positive factor, and 0
    ''' otherwise. Each failing case shows a message listing the products.
    ''' </summary>
    Private Function factor() As Byte
        Dim producto, cad2 As String

        producto = ""
        cad2 = ""
        For i As Integer = 0 To DgvPedidos.RowCount - 2
            Dim idprod As Integer = CInt(DgvPedidos("Idprod", i).Value)
            Dim cantidadp As Double = DgvPedidos("Cantidad", i).Value
            Dim prod As String = DgvPedidos("producto", i).Value
            Dim factorEmpaque As Double
            factorEmpaque = IClsDevuelveDts.DevuelveValor("cimporte01", "MGW10005", "WHERE Cidprodu01 =" & idprod)
            If factorEmpaque > 0 Then
                Dim numero As Double
                numero = cantidadp
                ' The ratio is rounded to 2 decimals before the fraction is tested. E.g. 25 units
                ' with factor 12 give 2.08; CInt gives 2, the fraction is 0.08, and the suggested
                ' quantity is 12 × 3 = 36.
                Dim div As Double = FormatNumber(cantidadp / factorEmpaque, 2, , , False)
                Dim int As Integer = CInt(div)
                Dim dec As Double = div - int
                If dec <> 0 Then
                    producto = producto & prod & "La cantidad sugerida " & CStr(factorEmpaque * (int + 1)) & Chr(13)
                End If
            Else
                cad2 = cad2 & prod & Chr(13) 'producto con factor de empaque
            End If
        Next
        If producto <> "" Then
            MsgBox("Los siguientes  productos no cuadra a cajas: " & Chr(13) & producto, MsgBoxStyle.Exclamation)
            factor = 2
        Else
            If cad2 <> "" Then
                MsgBox("Los siguientes producto no cuenta con factor de empaque" & Chr(13) & cad2, MsgBoxStyle.Exclamation)
                factor = 3
            End If
        End If


    End Function
    ''' <summary>
    ''' Normalises text to a plain integer string for building SQL, e.g. " 0042 " becomes "42".
    ''' Non-integer text throws FormatException and values beyond Long throw OverflowException, so
    ''' the caller fails before any SQL runs.
    ''' </summary>
    Private Function NumeroSql(ByVal texto As String) As String
        Return Long.Parse(Trim(texto), System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function
    ''' <summary>
    ''' Zeroes Cimporte01 on the MGW10010 rows of the loaded document (idDetalle), then clears the
    ''' form and grid so the next order number can be typed.
    ''' </summary>
    Public Sub termina()
        'actualiza detalle
        IClsManttoTablas.operacion("UPDATE MGW10010 SET Cimporte01=0 WHERE Ciddocum01=" & CStr(idDetalle))
        'muestra mensaje
        IClsLlenaControl.Mensaje(LblInfo, picMensajes, "El pedido ha sido liberado", gMsgOK)
        'limpia controles
        txtPwd.Text = ""
        IClsLlenaControl.limpiarControl(Me)
        'limpia dgvdetalle
        DgvPedidos.Rows.Clear()
        TxtNoPedido.Text = ""
        TxtNoPedido.Focus()
    End Sub
    ''' <summary>
    ''' Seguimiento keeps one current row per folio, while Seguimientolog gets a new row on every
    ''' call, so the log holds the whole history of state changes.
    ''' </summary>
    Private Sub seguimientos(ByVal idEdo As Integer, ByVal observ As String)
        Dim etiqueta, reetiqueta As String
        Dim depto As String
        Dim fecha As Date

        ' Logical values are written as .T./.F. and the date as a {^...} strict date-time, both
        ' FoxPro literal syntax.
        If ChkEtiqueta.Checked = True Then
            etiqueta = ".T."
        Else
            etiqueta = ".F."
        End If

        If ChkReetiqueta.Checked = True Then
            reetiqueta = ".T."
        Else
            reetiqueta = ".F."
        End If

        fecha = IClsLlenaControl.FechaServer()

        ' The department comes from concept 20 of document type 10.
        depto = Trim(IClsDevuelveDts.DevuelveValor("Depto", "tblconceptostk", "WHERE Ident=20 AND ctipodoc=10"))
        ' A non-numeric order number throws here, before anything is written.
        Dim folio As String = NumeroSql(TxtNoPedido.Text)
        If IClsDevuelveDts.DevuelveBand("cfolio", "seguimiento", "WHERE cfolio = " & folio) = 0 Then
            IClsManttoTablas.operacion("INSERT INTO Seguimiento (cFolio,Estado,Depto,Etiquetas,Agrupa_lot,Observacio,Fecha)" & "value(" & folio & "," & CStr(idEdo) & ",'" & Trim(depto) & "'," & etiqueta & "," & reetiqueta & "," & observ & "," & fecha.ToString("{^yyyy/MM/dd HH:mm:ss}") & ")")
            IClsManttoTablas.operacion("INSERT INTO Seguimientolog (cFolio,Estado,Depto,Etiquetas,Agrupa_lot,Observacio,Fecha)" & "value(" & folio & "," & CStr(idEdo) & ",'" & Trim(depto) & "'," & etiqueta & "," & reetiqueta & "," & observ & "," & fecha.ToString("{^yyyy/MM/dd HH:mm:ss}") & ")")
        Else
            IClsManttoTablas.operacion("UPDATE Seguimiento SET Estado=" & CStr(idEdo) & ",depto='" & Trim(depto) & "',Etiquetas=" & etiqueta & ",agrupa_lot=" & reetiqueta & ",Observacio=" & observ & ",Fecha=" & fecha.ToString("{^yyyy/MM/dd HH:mm:ss}") & " WHERE cfolio = " & folio)
            IClsManttoTablas.operacion("INSERT INTO Seguimientolog (cFolio,Estado,Depto,Etiquetas,Agrupa_lot,Observacio,Fecha)" & "value(" & folio & "," & CStr(idEdo) & ",'" & Trim(depto) & "'," & etiqueta & "," & reetiqueta & "," & observ & "," & fecha.ToString("{^yyyy/MM/dd HH:mm:ss}") & ")")
        End If
    End Sub
    ''' <summary>
    ''' Adds a line's quantity to arreglo, merging lines that share product and warehouse. total is
    ''' the current line's index, so only earlier slots are scanned and a new pair goes to slot
    ''' total. E.g. two lines of product 5 in warehouse 1 with 2 and 3 units leave slot 0 at 5 and
    ''' slot 1 unwritten.
    ''' </summary>
    Private Sub busca(ByVal idProd As Integer, ByVal idAlmacen As Integer, ByVal cant As Double, ByVal total As Integer, ByVal prod As String)
        'vefica si existe
        Dim i As Integer
        Dim v As Byte


        If total = 0 Then
            ' i has not been assigned yet, so the first line always lands in slot 0.
            arreglo(i).idProd = idProd
            arreglo(i).idAlmacen = idAlmacen
            arreglo(i).cantida = cant
            arreglo(i).producto = prod
        Else
            v = 0
            i = 0
            While i < total
                If arreglo(i).idProd = idProd And arreglo(i).idAlmacen = idAlmacen Then
                    arreglo(i).cantida = arreglo(i).cantida + cant
                    v = 1
                End If
                i = i + 1
            End While
            If v = 0 Then
                arreglo(i).idProd = idProd
                arreglo(i).idAlmacen = idAlmacen
                arreglo(i).cantida = cant
                arreglo(i).producto = prod
            End If
        End If
    End Sub
    Private Sub TstSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TstSalir.Click
        ' The worker is disposed before the form closes.
        Me.BackgroundWorker1.Dispose()
        Me.Close()
        MyBase.Dispose()
    End Sub
    Private Sub tstActualizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstActualizar.Click
        ' bandera = 1 keeps txtPwd_GotFocus from clearing the wait message while BackgroundWorker1
        ' runs.
        bandera = 1
        'muestra mensaje

        IClsLlenaControl.Mensaje(LblInfo, picMensajes, "Espere un momento... proceso activo", gMsgWait)
        'bloquea controles
        IClsLlenaControl.BloqueaControl(Me, True)
        'inicia el pocesor en segundo plano
        BackgroundWorker1.RunWorkerAsync()
    End Sub
    Private Sub txtPwd_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPwd.GotFocus
        'modifica el mensaje de la forma
        If bandera = 0 Then
            IClsLlenaControl.Mensaje(LblInfo, picMensajes, "", gMsgClear)
        End If
    End Sub

End Class
End Namespace
