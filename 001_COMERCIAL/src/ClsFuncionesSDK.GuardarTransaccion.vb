' Records an inventory transaction as a document header plus one movement per grid row, written to
' the transacciodocto and transacciomovi tables. The header is inserted first. Its id is then read
' back as the highest iddocto, and that id links every movement. For each row, prices, costs and
' catalog ids come from the product, warehouse and unit tables of the back end that
' OdbConnection.sTipoSistema names: AdminPAQ, LORLEREL I COMERCIAL, or any other value, which uses
' the orgProduct tables. Lot parts come from the shared OdbConnection.lstCapas list, which must be
' filled beforehand for the lot columns to carry values.
Imports RALVIREN_SDK

Namespace COMERCIAL
Partial Public Class ClsFuncionesSDK

    ''' <summary>
    ''' bBanAuto chooses which grid columns are read. A value of 1 uses codigo, cant, almacen,
    ''' Column5, cseries and cObserv1; any other value uses the matching Auto-suffixed columns. When
    ''' concepto is "PT", the catalog ids, lot and external document come straight from grid columns
    ''' instead of lookups. The header stores 0.0 for its amounts and discounts and 0 for its folio,
    ''' and referencia and sObserv have single quotes doubled before they go into the SQL text.
    ''' </summary>
    Public Sub guardarTransaccion(ByVal fecha As String, ByVal CodConcepto As String, _
                                  ByVal DgvMovimiento As DataGridView, ByVal referencia As String, _
                                  ByVal idMod As Integer, ByVal codCteProv As String, _
                                  ByVal CodAgente As String, ByVal TipoCambio As Double, _
                                  Optional ByVal MovAlmacen As Byte = 0, Optional ByVal traspaso As Byte = 0, _
                                  Optional ByRef serie As String = "", Optional ByRef transDocto As Byte = 0, _
                                  Optional ByVal sSerie As Byte = 0, Optional ByVal tipoMov As String = "", _
                                  Optional ByVal concepto As String = "", Optional ByRef bBanAuto As Byte = 0, _
                                  Optional ByRef sObserv As String = "")
        Try
            'Determinamos la serie por omision del concepto
            Dim serieConcepto As String = Nothing
            ' The concept's default series is written into the header; a back end other than the
            ' two named ones stores an empty series.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                serieConcepto = iclsDevuelveDts.DevuelveValor("Cseriepo01", "mgw10006", "WHERE ccodigoc01='" & CodConcepto & "'", "S").Trim
            ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                serieConcepto = iclsDevuelveDts.DevuelveValor("CSERIEPOROMISION", "admConceptos", "WHERE CCODIGOCONCEPTO='" & CodConcepto & "'", "S").Trim
            Else
                serieConcepto = ""
            End If
            Dim estatus As Integer = 1
            ' Holds the id of the header just inserted, read as the largest iddocto in
            ' transacciodocto, with the trimmed text converted to Integer. Every movement row
            ' stores it as its iddocto.
            Dim resultado As Integer
            'Obtenemos el precio del producto a la salida 
            Dim precio, costoCaptura, costoTotal As Double

            'Insertamos todo en transacciodocto
            iClsManttoTablas.operacion("INSERT INTO transacciodocto(moneda,tipocambio,importe,descuento," & _
                                       "descuento2,sistemorig,concepto,serie,fecha,codcteprov,codagente,referencia," & _
                                       "afecta,gasto1,gasto2,gasto3,tipomov,edotrans,concep,folio,observdoc) " & _
                                        "VALUES(" & idMod & "," & TipoCambio & ",0.0,0.0,0.0,'10','" & _
                                       CodConcepto & "','" & serieConcepto & "','" & fecha & "','" & codCteProv & _
                                       "','" & CodAgente & "','" & Replace(referencia, "'", "''") & "','0',0.0,0.0,0.0,'" & _
                                       tipoMov & "',0,'" & concepto & "',0,'" & Replace(sObserv, "'", "''") & "')")
            'obtenemos el documento que acabamos de insertar
            resultado = iclsDevuelveDts.DevuelveValor("TOP 1 iddocto", "transacciodocto", "ORDER BY iddocto desc", "S").Trim
            'Registramos los movimientos que se hicieron en la nota de venta
            Dim costo As Double = 0
            Dim almacen, codigoClasificacion, observaciones As String
            Dim idUnidad, idProd1, idAlm1 As Integer
            Dim serieProducto, DocExt, lote As String
            Dim noPartida As Integer
            Dim unidades As Double = 0
            'Asignación de cód., unidades y costo
            Dim CodigoAux As String
            ' One movement per grid row; an empty grid leaves the header with no movements.
            For i As Integer = 0 To DgvMovimiento.RowCount - 1
                ' precio is list price 1 and costoCaptura is the standard cost of the row's
                ' product, each fetched with the code passed as the ? parameter.
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    If bBanAuto = 1 Then
                        Dim cadenaConsulta As String = "Cprecio1" 'Consulto el precio normal
                        precio = ConsultaParametros.Valor("SELECT " & cadenaConsulta & " FROM Mgw10005 WHERE Ccodigop01 = ?", "0", Trim(DgvMovimiento.Item("codigo", i).Value))
                        costoCaptura = ConsultaParametros.Valor("SELECT Ccostoes01 FROM Mgw10005 WHERE Ccodigop01 = ?", "0", Trim(DgvMovimiento.Item("codigo", i).Value))
                    Else
                        Dim cadenaConsulta As String = "Cprecio1" 'Consulto el precio normal
                        precio = ConsultaParametros.Valor("SELECT " & cadenaConsulta & " FROM Mgw10005 WHERE Ccodigop01 = ?", "0", Trim(DgvMovimiento.Item("CodigoAuto", i).Value))
                        costoCaptura = ConsultaParametros.Valor("SELECT Ccostoes01 FROM Mgw10005 WHERE Ccodigop01 = ?", "0", Trim(DgvMovimiento.Item("CodigoAuto", i).Value))
                    End If
                ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                    If bBanAuto = 1 Then
                        Dim cadenaConsulta As String = "CPRECIO1" 'Consulto el precio normal
                        precio = ConsultaParametros.Valor("SELECT " & cadenaConsulta & " FROM admProductos WHERE CCODIGOPRODUCTO = ?", "0", Trim(DgvMovimiento.Item("codigo", i).Value))
                        costoCaptura = ConsultaParametros.Valor("SELECT CCOSTOESTANDAR FROM admProductos WHERE CCODIGOPRODUCTO = ?", "0", Trim(DgvMovimiento.Item("codigo", i).Value))
                    Else
                        Dim cadenaConsulta As String = "CPRECIO1" 'Consulto el precio normal
                        precio = ConsultaParametros.Valor("SELECT " & cadenaConsulta & " FROM admProductos WHERE CCODIGOPRODUCTO = ?", "0", Trim(DgvMovimiento.Item("CodigoAuto", i).Value))
                        costoCaptura = ConsultaParametros.Valor("SELECT CCOSTOESTANDAR FROM admProductos WHERE CCODIGOPRODUCTO = ?", "0", Trim(DgvMovimiento.Item("CodigoAuto", i).Value))
                    End If
                Else
                    ' Any other back end reads PriceList and CostPrice from orgProduct, keyed by
                    ' the codigo column for both values of bBanAuto.
                    precio = ConsultaParametros.Valor("SELECT PriceList FROM orgProduct Where ProductKey = ?", "0", Trim(DgvMovimiento.Item("codigo", i).Value))
                    costoCaptura = ConsultaParametros.Valor("SELECT CostPrice FROM orgProduct Where ProductKey = ?", "0", Trim(DgvMovimiento.Item("codigo", i).Value))

                End If
                ' The trimmed quantity text is converted to a number for the multiplication. For a
                ' cost of 12.5 and a quantity of 4, costoTotal is 50.
                If bBanAuto = 1 Then
                    costoTotal = costoCaptura * Trim(DgvMovimiento.Item("cant", i).Value)
                Else
                    costoTotal = costoCaptura * Trim(DgvMovimiento.Item("CantAuto", i).Value)
                End If

                ' Every per-row value is reset so nothing carries over from the previous row; the
                ' ids start at 1 and are replaced below.
                costo = 0
                almacen = Nothing
                codigoClasificacion = Nothing
                idProd1 = 1
                idAlm1 = 1
                idUnidad = 1
                lote = Nothing
                DocExt = Nothing
                serieProducto = Nothing
                ' Movements are numbered from 1, so the first grid row gets consec 1 and the third
                ' gets 3.
                noPartida = i + 1
                unidades = 0
                If bBanAuto = 1 Then
                    CodigoAux = Trim(DgvMovimiento.Item("codigo", i).Value)
                Else
                    CodigoAux = Trim(DgvMovimiento.Item("CodigoAuto", i).Value)
                End If
                ' For a price of 20 and 3 units, costo is 60.
                If bBanAuto = 1 Then
                    costo = precio * Trim(DgvMovimiento.Item("cant", i).Value)
                Else
                    costo = precio * Trim(DgvMovimiento.Item("CantAuto", i).Value)
                End If
                If bBanAuto = 1 Then
                    almacen = Trim(DgvMovimiento.Item("almacen", i).Value)
                Else
                    almacen = Trim(DgvMovimiento.Item("AlmacenAuto", i).Value)
                End If
                If bBanAuto = 1 Then
                    codigoClasificacion = Trim(DgvMovimiento.Item("Column5", i).Value)
                Else
                    codigoClasificacion = Trim(DgvMovimiento.Item("Column5Auto", i).Value)
                End If

                ' For concept PT the grid already carries the product, warehouse and unit ids,
                ' along with the lot and external document.
                If concepto = "PT" Then
                    idProd1 = Trim(DgvMovimiento.Item("idProd1", i).Value)
                    idAlm1 = Trim(DgvMovimiento.Item("idAlm1", i).Value)
                    idUnidad = Trim(DgvMovimiento.Item("idUnidad1", i).Value)
                    lote = Trim(DgvMovimiento.Item("lote2", i).Value)
                    DocExt = Trim(DgvMovimiento.Item("DocExt", i).Value)
                Else
                    ' Otherwise the ids are looked up in the back end's catalog by product code,
                    ' warehouse code and unit abbreviation (Column18), and the lot and external
                    ' document come from Column23 and ctipo for both values of bBanAuto.
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        idProd1 = ConsultaParametros.Valor("SELECT cidprodu01 FROM mgw10005 WHERE ccodigop01=?", "NULL", CodigoAux)
                        idAlm1 = ConsultaParametros.Valor("SELECT cidalmacen FROM mgw10003 WHERE ccodigoa01=?", "NULL", almacen)
                        idUnidad = iclsDevuelveDts.DevuelveValor("cidunidad", "mgw10026", "WHERE cabrevia01='" & Trim(DgvMovimiento.Item("Column18", i).Value) & "'", "S")
                    ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                        idProd1 = ConsultaParametros.Valor("SELECT CIDPRODUCTO FROM admProductos WHERE CCODIGOPRODUCTO=?", "NULL", CodigoAux)
                        idAlm1 = ConsultaParametros.Valor("SELECT CIDALMACEN FROM admAlmacenes WHERE CCODIGOALMACEN=?", "NULL", almacen)
                        idUnidad = iclsDevuelveDts.DevuelveValor("CIDUNIDAD", "admUnidadesMedidaPeso", "WHERE CABREVIATURA='" & Trim(DgvMovimiento.Item("Column18", i).Value) & "'", "S")
                    Else
                        idProd1 = ConsultaParametros.Valor("SELECT ProductID FROM orgProduct WHERE ProductKey=?", "NULL", CodigoAux)
                        ' The grid's warehouse value is matched against DepotID itself, so it is
                        ' expected to hold the depot id.
                        idAlm1 = ConsultaParametros.Valor("SELECT DepotID FROM orgDepot WHERE DepotID=?", "NULL", almacen)
                        idUnidad = iclsDevuelveDts.DevuelveValor("ComboID", "engRefCombo", "WHERE ItemValue='" & Trim(DgvMovimiento.Item("Column18", i).Value) & "'", "S")
                    End If
                    lote = Trim(DgvMovimiento.Item("Column23", i).Value)
                    DocExt = Trim(DgvMovimiento.Item("ctipo", i).Value)
                End If
                ' Quantity and notes follow the same column set as the product code; unidades
                ' takes the raw cell value without trimming.
                If bBanAuto = 1 Then
                    serieProducto = Trim(DgvMovimiento.Item("cseries", i).Value)
                    unidades = DgvMovimiento.Item("cant", i).Value
                    observaciones = DgvMovimiento.Item("cObserv1", i).Value
                Else
                    serieProducto = Trim(DgvMovimiento.Item("CseriesAuto", i).Value)
                    unidades = DgvMovimiento.Item("CantAuto", i).Value
                    observaciones = DgvMovimiento.Item("cObserv1Auto", i).Value
                End If

                'Lote de Cemento
                Dim loteop As String = Nothing
                Dim lotepro As String = Nothing
                Dim lotecom As String = Nothing
                ' Every entry of lstCapas whose sCodigoP equals the row's product code is checked,
                ' and a later matching entry overwrites the lot parts of an earlier one. A value
                ' such as A,B,C splits into loteop A, lotepro B and lotecom C. A value without a
                ' comma is ignored and the three stay Nothing, which concatenates as empty text in
                ' the insert.
                For indicecap As Integer = 0 To OdbConnection.lstCapas.Count - 1
                    If OdbConnection.lstCapas(indicecap).sCodigoP = CodigoAux Then
                        Dim dato As String = OdbConnection.lstCapas(indicecap).sNumeroLote
                        If dato <> "" Then

                            If dato.Contains(",") Then

                                Dim result As String() = dato.Split(CChar(","))
                                loteop = result(0)
                                lotepro = result(1)
                                lotecom = result(2)
                            End If
                        End If
                    End If
                Next
                'Termina lote de cemento
                Dim fechaProducto As DateTime = Now 'Asignamos la fecha
                ' Writes the movement linked to resultado with the row's list price and standard
                ' cost. ordprod is always empty, series receives the sSerie argument, and
                ' fechaprod is today's date as dd/MM/yyyy.
                iClsManttoTablas.operacion("INSERT INTO transacciomovi (iddocto,consec,unidades,precio,costo," & _
                                           "codprod,codalm,referen,codclasif,ordprod,idprod,idalm,idunidad," & _
                                           "lote,doctoext,series,fechaprod,observmov,loteop,lotepro,lotecom) " & _
                                    "VALUES(" & resultado & "," & noPartida & "," & unidades & "," & _
                                           precio & "," & costoCaptura & ",'" & Replace(CodigoAux, "'", "''") & "','" & Replace(almacen, "'", "''") & _
                                           "','" & Replace(referencia, "'", "''") & "','','" & Replace(codigoClasificacion, "'", "''") & _
                                           "'," & idProd1 & "," & idAlm1 & "," & idUnidad & ",'" & Replace(lote, "'", "''") & _
                                           "','" & Replace(DocExt, "'", "''") & "','" & sSerie & "','" & fechaProducto.ToString("dd/MM/yyyy") & "','" & _
                                           Replace(observaciones, "'", "''") & "','" & loteop & "','" & lotepro & "','" & lotecom & "')")


            Next

        Catch ex As Exception
            ' Any failure in a lookup or an insert is shown as a message and then swallowed, so
            ' the caller gets no exception and the method simply returns.
            MessageBox.Show(ex.Message)
        End Try

    End Sub


End Class
End Namespace
