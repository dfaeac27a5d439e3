' Fills the current purchase grid row after a product code is entered, reading either the AdminPAQ
' tables (mgw…) or the adm… tables depending on sTipoSistema. For a known product it sets the tax
' percentage, name, quantity, unit and the provider's purchase price. Whether or not the product
' branch ran, it then writes the provider discount, calls calculo and totalProd, and sets the
' warehouse taken from the selected purchase concept. Inputs come from DgvCompras.CurrentRow,
' TxtCodigo (provider code), idcliente and cmbConceptoCom, so these must be set before the call.
' Results go to grid cells and to the shared fields iva and idProducto.
Imports System.Data.SqlClient
Namespace COMERCIAL
Partial Public Class FrmCmp01
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Doubles every single quote so the value can sit inside a quoted SQL literal; for example
    ''' O'Neil becomes O''Neil. Convert.ToString turns Nothing into an empty string, so an empty
    ''' cell yields an empty code rather than an error here.
    ''' </summary>
    Private Function EscaparComillasSql(ByVal valor As Object) As String
        Return Convert.ToString(valor).Replace("'", "''")
    End Function

    ''' <summary>
    ''' The model lookup and the tax and price queries read the product code from the Ccodigo
    ''' column, while the main product query reads it from column index 0. Each lookup result is
    ''' compared with the text "NULL" to detect a missing value.
    ''' </summary>
    Private Sub obtenerPrd()
        Try
            Dim dtsTablePrd As DataTable
            Dim rowI As Integer
            Dim cidmodelo As String = Nothing
            ' The row index is captured once so every later write targets the same row; if
            ' CurrentRow is Nothing the exception is reported by the Catch at the end.
            rowI = DgvCompras.CurrentRow.Index
            If sTipoSistema <> "AdminPAQ" Then
                cidmodelo = ICLSdevuelveDts.DevuelveValor("Cidmodel01", "prinovioCaract_valor INNER JOIN admproductos ON prinovioCaract_valor.cidmodel01 = admproductos.Cidproducto", "WHERE Ccodigoproducto='" & EscaparComillasSql(DgvCompras.Item(Ccodigo.Index, DgvCompras.CurrentRow.Index).Value) & "'", "S")

            Else
                cidmodelo = ICLSdevuelveDts.DevuelveValor("Cidmodel01", "prinovioCaract_valor INNER JOIN Mgw10005 ON prinovioCaract_valor.cidmodel01 = mgw10005.Cidprodu01", "WHERE Ccodigop01='" & EscaparComillasSql(DgvCompras.Item(Ccodigo.Index, DgvCompras.CurrentRow.Index).Value) & "'", "S")

            End If

            ' The row is filled only when this lookup returns "NULL". A product that has
            ' prinovioCaract_valor entries skips straight to the discount and warehouse steps.
            If cidmodelo <> "NULL" Then
            Else

                If sTipoSistema <> "AdminPAQ" Then
                    ' Columns are aliased to the AdminPAQ names so both branches return the same
                    ' positional layout: code 0, name 1, unit 2, price 3, product id 4. Later
                    ' lines read the row by these positions.
                    dtsTablePrd = ICLSdevuelveDts.DevuelveDTS("M5.CCODIGOPRODUCTO Ccodigop01,M5.CNOMBREPRODUCTO Cnombrep01,M26.CNOMBREUNIDAD Cnombreu01,M5.Cprecio1,M5.CIDPRODUCTO Cidprodu01", _
                                                              "admProductos as M5 INNER JOIN admUnidadesMedidaPeso as M26 ON M5.CIDUNIDADBASE=M26.Cidunidad", _
                                                              "WHERE CCODIGOPRODUCTO='" & EscaparComillasSql(DgvCompras.Item(0, DgvCompras.CurrentRow.Index).Value) & "'", 0).Tables(0)
                Else
                    dtsTablePrd = ICLSdevuelveDts.DevuelveDTS("M5.Ccodigop01,M5.Cnombrep01,M26.Cnombreu01,M5.Cprecio1,M5.Cidprodu01", _
                                                              "mgw10005 as M5 INNER JOIN Mgw10026 as M26 ON M5.Cidunida01=M26.Cidunidad", _
                                                              "WHERE Ccodigop01='" & EscaparComillasSql(DgvCompras.Item(0, DgvCompras.CurrentRow.Index).Value) & "'", 0).Tables(0)
                End If


                If dtsTablePrd.Rows.Count > 0 Then
                    ' TApoCo is the tax formula id configured on concept 2 and chooses where iva
                    ' comes from: 0 gives zero, 20 the client, 21 the product, 22 the global
                    ' parameters, 23 product then client then parameters, 24 client then product
                    ' then parameters. Any other id leaves iva at whatever value it already held.
                    Dim TApoCo As New Integer

                    If sTipoSistema = "AdminPAQ" Then
                        TApoCo = ICLSdevuelveDts.DevuelveValor("CIDFORMU04", "mgw10006", "WHERE cidconce01=2", "S").Trim
                    Else
                        TApoCo = ICLSdevuelveDts.DevuelveValor("CIDFORMULAPORCIMPUESTO1", "admConceptos", "WHERE CIDCONCEPTODOCUMENTO=2", "S").Trim
                    End If

                    If TApoCo = "0" Then
                        iva = 0
                    Else
                        If TApoCo = "20" Then
                            If sTipoSistema = "AdminPAQ" Then
                                iva = ICLSdevuelveDts.DevuelveValor("Cimpuesto1", "mgw10002", "WHERE Ccodigoc01='" & EscaparComillasSql(TxtCodigo.Text) & "'", "S")
                            Else
                                iva = ICLSdevuelveDts.DevuelveValor("CIMPUESTO1", "admClientes", "WHERE CCODIGOCLIENTE='" & EscaparComillasSql(TxtCodigo.Text) & "'", "S")
                            End If

                        ElseIf TApoCo = "21" Then
                            If sTipoSistema = "AdminPAQ" Then
                                iva = ICLSdevuelveDts.DevuelveValor("Cimpuesto1", "Mgw10005", "WHERE Ccodigop01='" & EscaparComillasSql(DgvCompras.Item(Ccodigo.Index, DgvCompras.CurrentRow.Index).Value) & "'", "S")
                            Else
                                iva = ICLSdevuelveDts.DevuelveValor("CIMPUESTO1", "admProductos", "WHERE CCODIGOPRODUCTO='" & EscaparComillasSql(DgvCompras.Item(Ccodigo.Index, DgvCompras.CurrentRow.Index).Value) & "'", "S")
                            End If

                        ElseIf TApoCo = "22" Then
                            If sTipoSistema = "AdminPAQ" Then
                                iva = ICLSdevuelveDts.DevuelveValor("Cimpuesto1", "Mgw10000", "", "S")
                            Else
                                iva = ICLSdevuelveDts.DevuelveValor("CIMPUESTO1", "admParametros", "", "S")
                            End If


                        ElseIf TApoCo = "23" Then
                            If sTipoSistema = "AdminPAQ" Then
                                iva = ICLSdevuelveDts.DevuelveValor("Cimpuesto1", "Mgw10005", "WHERE Ccodigop01='" & EscaparComillasSql(DgvCompras.Item(Ccodigo.Index, DgvCompras.CurrentRow.Index).Value) & "'", "S")
                            Else
                                iva = ICLSdevuelveDts.DevuelveValor("CIMPUESTO1", "admProductos", "WHERE CCODIGOPRODUCTO='" & EscaparComillasSql(DgvCompras.Item(Ccodigo.Index, DgvCompras.CurrentRow.Index).Value) & "'", "S")
                            End If

                            ' Fallback chain for formula 23: each source is tried only when the
                            ' previous one gave 0. For example, product 0 and client 16 give iva
                            ' 16, and the parameters table is never queried.
                            If iva = 0 Then
                                If sTipoSistema = "AdminPAQ" Then
                                    iva = ICLSdevuelveDts.DevuelveValor("Cimpuesto1", "mgw10002", "WHERE Ccodigoc01='" & EscaparComillasSql(TxtCodigo.Text) & "'", "S")
                                Else
                                    iva = ICLSdevuelveDts.DevuelveValor("CIMPUESTO1", "admClientes", "WHERE CCODIGOCLIENTE='" & EscaparComillasSql(TxtCodigo.Text) & "'", "S")
                                End If
                                If iva = 0 Then
                                    If sTipoSistema = "AdminPAQ" Then
                                        iva = ICLSdevuelveDts.DevuelveValor("Cimpuesto1", "Mgw10000", "", "S")
                                    Else
                                        iva = ICLSdevuelveDts.DevuelveValor("CIMPUESTO1", "admParametros", "", "S")
                                    End If
                                End If

                            End If
                        ElseIf TApoCo = "24" Then

                            If sTipoSistema = "AdminPAQ" Then
                                iva = ICLSdevuelveDts.DevuelveValor("Cimpuesto1", "mgw10002", "WHERE Ccodigoc01='" & EscaparComillasSql(TxtCodigo.Text) & "'", "S")
                            Else
                                iva = ICLSdevuelveDts.DevuelveValor("CIMPUESTO1", "admClientes", "WHERE CCODIGOCLIENTE='" & EscaparComillasSql(TxtCodigo.Text) & "'", "S")
                            End If

                            ' Same fallback chain as formula 23 but starting from the client, so a
                            ' client rate of 0 falls through to the product rate and then to the
                            ' global parameters.
                            If iva = 0 Then
                                If sTipoSistema = "AdminPAQ" Then
                                    iva = ICLSdevuelveDts.DevuelveValor("Cimpuesto1", "Mgw10005", "WHERE Ccodigop01='" & EscaparComillasSql(DgvCompras.Item(Ccodigo.Index, DgvCompras.CurrentRow.Index).Value) & "'", "S")
                                Else
                                    iva = ICLSdevuelveDts.DevuelveValor("CIMPUESTO1", "admProductos", "WHERE CCODIGOPRODUCTO='" & EscaparComillasSql(DgvCompras.Item(Ccodigo.Index, DgvCompras.CurrentRow.Index).Value) & "'", "S")
                                End If

                                If iva = 0 Then
                                    If sTipoSistema = "AdminPAQ" Then
                                        iva = ICLSdevuelveDts.DevuelveValor("Cimpuesto1", "Mgw10000", "", "S")
                                    Else
                                        iva = ICLSdevuelveDts.DevuelveValor("CIMPUESTO1", "admParametros", "", "S")
                                    End If

                                End If

                            End If
                        End If

                    End If

                    ' The tax cell shows the rate with two decimals and a percent sign; iva 16
                    ' becomes "16.00%" using the current culture's separators.
                    DgvCompras.Item(CporcenIva.Index, rowI).Value = FormatNumber(iva, 2) & "%"
                    ' An empty message of type 2 replaces any earlier notice, such as a previous
                    ' "product does not exist" message.
                    ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "", 2)
                    If Cnombre.Visible Then
                        DgvCompras.Item(Cnombre.Index, rowI).Value = dtsTablePrd(0)(1).ToString.Trim
                    End If
                    ' A newly entered product always starts at quantity 1, formatted with
                    ' decCantidad decimals.
                    DgvCompras.Item("Ccantidad", rowI).Value = FormatNumber(1, decCantidad)
                    DgvCompras.Item(Cunidad.Index, rowI).Value = dtsTablePrd(0)(2).ToString.Trim
                    idProducto = dtsTablePrd(0)(4).ToString.Trim

                    'INICIO OBTENER PRECIO PRODUCTOS

                    Dim precioPU As String = Nothing

                    ' Looks up the purchase price recorded for this product and the provider whose
                    ' code is in TxtCodigo. When no price row matches, the "NULL" result sets the
                    ' price to 0 instead.
                    If sTipoSistema <> "AdminPAQ" Then
                        precioPU = ICLSdevuelveDts.DevuelveValor("M14.CPRECIOCOMPRA", "admPreciosCompra M14 INNER JOIN admProductos M5 ON M14.CIDPRODUCTO=M5.CIDPRODUCTO INNER JOIN admClientes M2 ON M14.CIDPROVEEDOR=M2.CIDCLIENTEPROVEEDOR", "WHERE M5.CCODIGOPRODUCTO ='" & EscaparComillasSql(DgvCompras.Item(Ccodigo.Index, rowI).Value) & "' AND CCODIGOCLIENTE='" & EscaparComillasSql(TxtCodigo.Text.Trim) & "'", "S").Trim
                    Else
                        precioPU = ICLSdevuelveDts.DevuelveValor("mgw10014.Cprecioc01", "mgw10014 INNER JOIN mgw10005 ON mgw10014.cidprodu01 = mgw10005.cidprodu01 INNER JOIN mgw10002 ON mgw10014.cidprove01 = mgw10002.cidclien01", "WHERE mgw10005.ccodigop01 ='" & EscaparComillasSql(DgvCompras.Item(Ccodigo.Index, rowI).Value) & "' AND Ccodigoc01='" & EscaparComillasSql(TxtCodigo.Text.Trim) & "'", "S").Trim
                    End If

                    'termina precio pu
                    If precioPU <> "NULL" Then
                        ' CDbl parses with the current culture, so the stored price text must
                        ' match its decimal separator.
                        DgvCompras.Item("Cprecio", rowI).Value = FormatNumber(CDbl(precioPU), iDecimalesUnidades)
                    Else
                        DgvCompras.Item("Cprecio", rowI).Value = FormatNumber("0", iDecimalesUnidades)
                    End If

                    'TERMINA EL PRECIO DE COMPRA.

                    idProducto = dtsTablePrd(0)(4).ToString.Trim
                Else
                    ' When the code is not found, the row's cells keep their previous contents,
                    ' yet the discount, recalculation and warehouse steps below still run for this
                    ' row.
                    ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "El código de producto no existe!!!", 3)
                    picMensajes.Focus()

                End If


            End If


            Dim dtsprove As String = Nothing

            Dim DesPrv As String
            If sTipoSistema = "AdminPAQ" Then
                ' idcliente is concatenated without quotes, so it must hold the provider's numeric
                ' id.
                dtsprove = ICLSdevuelveDts.DevuelveValor("cdescuen02", "mgw10002", "WHERE cidclien01=" & idcliente, "S")
            Else
                dtsprove = ICLSdevuelveDts.DevuelveValor("CDESCUENTOMOVTO", "admClientes", "WHERE CIDCLIENTEPROVEEDOR=" & idcliente, "S")
            End If


            ' A missing or zero discount writes "0.00%" as the percentage and "0.00" as the
            ' amount. Otherwise only the percentage is written, with iDecimalesUnidades decimals;
            ' for example 5 with 2 decimals becomes "5.00%", and the amount cell is left as it
            ' was.
            If dtsprove = "NULL" OrElse dtsprove = 0 Then
                DgvCompras.Item(Cdescuento1.Index, rowI).Value = "0.00%"
                DgvCompras.Item(Cdescuento2.Index, rowI).Value = "0.00"
            Else
                DgvCompras.Item(Cdescuento1.Index, rowI).Value = FormatNumber(dtsprove, iDecimalesUnidades) & "%"
            End If

            ' calculo receives rowI only after the tax, price and discount cells of that row have
            ' been written; totalProd runs after it.
            Call calculo(rowI)
            Call totalProd()

            If sTipoSistema = "AdminPAQ" Then
                ' Reads the code of the warehouse linked to the concept chosen in cmbConceptoCom;
                ' SelectedValue must not be Nothing, or ToString throws and the Catch reports it.
                DesPrv = ICLSdevuelveDts.DevuelveValor("Ccodigoa01", "mgw10006 INNER JOIN mgw10003 ON mgw10006.cidalmasum = mgw10003.cidalmacen", "WHERE ccodigoc01='" & EscaparComillasSql(cmbConceptoCom.SelectedValue.ToString.Trim) & "'", "S").Trim
            Else
                DesPrv = ICLSdevuelveDts.DevuelveValor("CCODIGOALMACEN", "admConceptos INNER JOIN admAlmacenes ON admConceptos.CIDALMASUM=admAlmacenes.cidalmacen", "WHERE admConceptos.CCODIGOCONCEPTO='" & EscaparComillasSql(cmbConceptoCom.SelectedValue.ToString.Trim) & "'", "S").Trim
            End If
            ' A concept with no linked warehouse shows "(Ninguno)" in the cell instead of the
            ' literal text NULL.
            If DesPrv = "NULL" Then
                DesPrv = "(Ninguno)"
            End If
            DgvCompras.Item(Calmacen.Index, rowI).Value = DesPrv

        Catch ex As Exception
            ' Any failure, such as a missing current row or a price that cannot be converted, only
            ' shows the exception text. Cells written before the failure keep their new values and
            ' the totals are not recalculated.
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
End Namespace
