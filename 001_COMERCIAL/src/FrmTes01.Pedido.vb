' Loads one sales order into the form when the order number box loses focus, then shows the
' customer's addresses, code, order status and credit position. The LostFocus handler checks that
' the folio exists in dtDocumento and then calls llenar, or calls limpia to reset the form if it
' does not. llenar joins dtDocumento and dtProducto, so both tables must be filled before the
' order box can lose focus. Every lookup is sent through CLSdevuelveDts and picks table and column
' names by OdbConnection.sTipoSistema: one branch reads the MGW tables and the other the adm*
' tables.
Imports System.Data
Imports System.Data.SqlClient

Namespace COMERCIAL
Partial Public Class FrmTes01
    Inherits System.Windows.Forms.Form

    Dim IClsDevuelveDts As New CLSdevuelveDts
    Dim IClsLlenaControl As New CLSLlenaControl
    ''' <summary>
    ''' idCli is set from the order's first row and reused by the code, balance and credit limit
    ''' queries that follow the line loop. idDetalle holds the document id of the last order loaded.
    ''' </summary>
    Dim idDetalle, idCli As Integer
    Dim dtDocumento As DataTable
    Dim dtProducto As DataTable
    ''' <summary>
    ''' These are digit counts passed to FormatNumber. decCantidad sets the decimals for quantities
    ''' and decPrecio sets them for prices and amounts.
    ''' </summary>
    Dim decCantidad, decPrecio, decTipoCa As Integer


    ''' <summary>
    ''' Fills the header from the first joined row and adds one grid row per order line. It then
    ''' computes the customer's balance; any exception ends the method and appears as a message box.
    ''' </summary>
    Private Sub llenar()
        Dim dtregistro As DataTable
        Dim iCont As Integer
        Dim bSurtido As Integer
        Dim Actualizapedido As Byte

        Try
            IClsLlenaControl.Mensaje(LblInfo, PictureBox2, "Proceso Activo... espere un momento", 0)
            ' Refresh repaints the form so the "please wait" message shows before the lookups
            ' block the UI thread.
            Me.Refresh()
            TxtNeto.Text = "0.0"
            TxtImpuesto.Text = "0.0"
            TxtTotal.Text = "0.0"

            ' Each result item holds both rows as pedido and producto. Order lines whose
            ' CIDPRODU01 has no match in dtProducto are dropped, so they neither appear in the
            ' grid nor count in iCont.
            Dim PaqDocumento = From pedido In dtDocumento
                               Join producto In dtProducto On pedido("CIDPRODU01") Equals producto("CIDPRODU01")
                               Where pedido("Cfolio") = TxtNoPedido.Text

            iCont = 0
            DgvPedidos.Rows.Clear()


            For Each pedido In PaqDocumento

                ' Header fields come from the first matching row only, because every line of the
                ' folio repeats the document-level data.
                If iCont = 0 Then

                    ' The parsed Date is assigned back to Text, so it is shown in the current
                    ' culture's date format.
                    TxtFecha.Text = Date.Parse(pedido.pedido("Cfecha").ToString)
                    idCli = pedido.pedido("cidclien01").ToString
                    TxtNombre.Text = pedido.pedido("Crazonso01").ToString
                    TxtRfc.Text = pedido.pedido("crfc").ToString
                    TxtFechaVen.Text = Date.Parse(pedido.pedido("Cfechave01").ToString)
                    TxtNeto.Text = FormatNumber(pedido.pedido("cneto").ToString, decPrecio, , , )
                    TxtImpuesto.Text = FormatNumber(pedido.pedido("CIMPUESTO1").ToString, decPrecio, , , )
                    TxtTotal.Text = FormatNumber(pedido.pedido("ctotal").ToString, decPrecio, , , )
                    idDetalle = pedido.pedido("CIDDOCUM01").ToString


                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        dtregistro = IClsDevuelveDts.DevuelveDTS("CNOMBREC01,CCOLONIA,Cnumeroe01,Ccodigop01,CCIUDAD,cestado,CPAIS,ctipodir01",
                                                                   "MGW10011", "WHERE CIDCATAL01=" & pedido.pedido("cidclien01").ToString, 1).Tables(0)
                    Else
                        dtregistro = IClsDevuelveDts.DevuelveDTS("CNOMBRECALLE,CCOLONIA,CNUMEROEXTERIOR,CCODIGOPOSTAL,CCIUDAD,CESTADO,CPAIS,CTIPODIRECCION",
                                                                   "admDomicilios", "WHERE CIDCATALOGO=" & pedido.pedido("cidclien01").ToString, 0).Tables(0)

                    End If

                    ' Columns are read by position, so their order must match the select list
                    ' above. Column 7 is the address type: 0 fills the customer address and any
                    ' other value fills the shipping address. If several rows share a type, the
                    ' last one wins.
                    For K = 0 To dtregistro.Rows.Count - 1
                        If dtregistro.Rows(K)(7) = 0 Then
                            TxtDirCli.Text = Trim(dtregistro.Rows(K)(0).ToString) & " " & _
                                            Trim(dtregistro.Rows(K)(1).ToString) & ",No. " & _
                                            Trim(dtregistro.Rows(K)(2).ToString) & ",C.P. " & _
                                            Trim(dtregistro.Rows(K)(3).ToString) & " " & _
                                            Trim(dtregistro.Rows(K)(4).ToString) & ", " & _
                                            Trim(dtregistro.Rows(K)(5).ToString) & ", " & _
                                            Trim(dtregistro.Rows(K)(6).ToString)
                        Else
                            TxtDirEnv.Text = Trim(dtregistro.Rows(K)(0).ToString) & " " & _
                                            Trim(dtregistro.Rows(K)(1).ToString) & ",No. " & _
                                            Trim(dtregistro.Rows(K)(2).ToString) & ",C.P. " & _
                                            Trim(dtregistro.Rows(K)(3).ToString) & " " & _
                                            Trim(dtregistro.Rows(K)(4).ToString) & ", " & _
                                            Trim(dtregistro.Rows(K)(5).ToString) & ", " & _
                                            Trim(dtregistro.Rows(K)(6).ToString)

                        End If
                    Next



                    ' The 0.001 threshold keeps rounding noise in cunidade01 from being treated as
                    ' quantity already processed. A value of 0 or 0.0005 gives 0, which later
                    ' enables TstEmbarque.
                    If CDbl(pedido.pedido("cunidade01").ToString) > 0.001 Then
                        Actualizapedido = 1
                    Else
                        Actualizapedido = 0
                    End If

                End If


                ' Rows are added in step with iCont, so Rows(iCont) is always the row just added.
                DgvPedidos.Rows.Add()
                DgvPedidos.Rows(iCont).Cells(0).Value = Trim(pedido.producto("Ccodigop01").ToString)
                DgvPedidos.Rows(iCont).Cells(1).Value = Trim(pedido.producto("Cnombrep01").ToString)
                DgvPedidos.Rows(iCont).Cells(2).Value = FormatNumber(pedido.pedido("Cunidades").ToString, decCantidad, , , )
                DgvPedidos.Rows(iCont).Cells(3).Value = FormatNumber(pedido.pedido("Cprecio").ToString, decPrecio, , , )
                DgvPedidos.Rows(iCont).Cells(4).Value = FormatNumber(pedido.pedido("ctotal").ToString, decPrecio, , , )

                DgvPedidos.Rows(iCont).Cells(5).Value = pedido.pedido("Cretenci01").ToString
                DgvPedidos.Rows(iCont).Cells(6).Value = FormatNumber(pedido.pedido("cimpuesto1").ToString, decPrecio, , , )
                DgvPedidos.Rows(iCont).Cells(7).Value = Trim(pedido.pedido("Cimporte01").ToString)

                ' Mid keeps the first 10 characters of the expiry date's string form and drops the
                ' time part.
                DgvPedidos.Rows(iCont).Cells(8).Value = Mid(pedido.pedido("Cfechaex01").ToString, 1, 10)
                DgvPedidos.Rows(iCont).Cells(9).Value = Trim(pedido.pedido("Cobserva01").ToString)
                iCont += 1

            Next
            Dim dtEstadoDocumento As DataTable
            dtEstadoDocumento = IClsDevuelveDts.DevuelveDTS("E.Clave,S.Estado,S.Etiquetas,S.Agrupa_lot,S.Observacio", "tblconceptostk as E INNER JOIN seguimiento as S ON E.Ident=S.Estado ",
                                                                "WHERE ctipodoc=10 and Cfolio=" & Val(TxtNoPedido.Text) & " and partida=1 and tipodoc='P'", 0).Tables(0)
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                TxtCodigo.Text = IClsDevuelveDts.DevuelveValor("Ccodigoc01", "mgw10002", "WHERE  Cidclien01=" & idCli, "S")
            Else
                TxtCodigo.Text = IClsDevuelveDts.DevuelveValor("CCODIGOCLIENTE", "admClientes", "WHERE  CIDCLIENTEPROVEEDOR=" & idCli, "S")
            End If

            If Actualizapedido = 2 Then
                IClsLlenaControl.Mensaje(LblInfo, PictureBox2, "Surtido!!!", 0)
                LblEdo.Text = ""
            Else
                ' Column 0 is E.Clave, the status key shown on the form.
                LblEdo.Text = Trim(dtEstadoDocumento.Rows(0)(0))
            End If


            'True or False -1 or 0
            bSurtido = CInt(dtEstadoDocumento.Rows(0)(1))



            ' Shipping can only be started when the first line has no processed units.
            If Actualizapedido = 0 Then
                TstEmbarque.Enabled = True
            Else
                TstEmbarque.Enabled = False
            End If

            '*********************************************

            'SALDO DEL CLIENTE

            '*********************************************
            'Solo me suma el saldo de las remisiones ya que las facturas no contienen el saldo ya que se entiende que se han pagado de contado
            Dim SDoTotal, SdoSinVenc, SdoConVenc As Double
            Dim Saldo, limitecre As String
            If OdbConnection.sTipoSistema = "AdminPAQ" Then

                ' Adds up non-cancelled nature-1 documents dated up to the server date. This
                ' branch uses a {^yyyy/MM/dd} brace date literal, and the other branch compares
                ' against a quoted yyyyMMdd string.
                Saldo = IClsDevuelveDts.DevuelveValor("sum(ctotal) as total",
                                                          "mgw10008 ", "WHERE ccancelado =0 AND cidclien01 =" & idCli & " and cnatural01=1 AND cfecha <= {^" & Format(IClsLlenaControl.FechaServer, "yyyy/MM/dd") & "}", "S")
            Else
                Saldo = IClsDevuelveDts.DevuelveValor("sum(ctotal) as total",
                                                          "admDocumentos", "WHERE ccancelado =0 AND CIDCLIENTEPROVEEDOR =" & idCli & " and CNATURALEZA=1 AND cfecha <= '" & Format(IClsLlenaControl.FechaServer, "yyyyMMdd") & "'", "S")
            End If
            ' An empty or "NULL" result means the customer has no such documents, so it counts as
            ' 0 and CDbl is not called on it.
            If Saldo = "" Or Saldo = "NULL" Then
                SdoConVenc = 0
            Else
                SdoConVenc = CDbl(Saldo)
            End If
            '*********************************************
            'Solo me suma los cargos.


            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                Saldo = IClsDevuelveDts.DevuelveValor("sum(ctotal) as total",
                                                          "mgw10008 ", "WHERE ccancelado =0 AND cidclien01 =" & idCli & " and cnatural01=0 AND cfecha <= {^" & Format(IClsLlenaControl.FechaServer, "yyyy/MM/dd") & "}", "S")
            Else
                Saldo = IClsDevuelveDts.DevuelveValor("sum(ctotal) as total",
                                                          "admDocumentos", "WHERE ccancelado =0 AND CIDCLIENTEPROVEEDOR=" & idCli & " and CNATURALEZA=0 AND cfecha <= '" & Format(IClsLlenaControl.FechaServer, "yyyyMMdd") & "'", "S")
            End If
            If Saldo = "" Or Saldo = "NULL" Then
                SdoSinVenc = 0
            Else
                SdoSinVenc = CDbl(Saldo)
            End If
            ' The balance is charges (nature 0) plus this order's total minus nature-1 documents.
            ' For example, 5000 + 1200 - 3000 gives 3200. If no lines matched, TxtTotal is still
            ' "0.0" and adds nothing.
            SDoTotal = SdoSinVenc + _
                       CDbl(TxtTotal.Text) - _
                       SdoConVenc

            'LIMITE DE CREDITO:
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                limitecre = IClsDevuelveDts.DevuelveValor("climitec01",
                                                            "mgw10002", "WHERE cidclien01 =" & idCli, "S")
            Else
                limitecre = IClsDevuelveDts.DevuelveValor("CLIMITECREDITOCLIENTE",
                                                          "admClientes", "WHERE CIDCLIENTEPROVEEDOR =" & idCli, "S")
            End If
            ' A "NULL" limit is shown as 0. The implicit conversion stores the string "0".
            If limitecre = "NULL" Then
                limitecre = 0
            End If
            ' The limit is shown with 2 decimals and the balance with 3.
            Label16.Text = FormatCurrency(limitecre, 2, , , )
            Label17.Text = FormatCurrency(SDoTotal, 3, , , )
            IClsLlenaControl.Mensaje(LblInfo, PictureBox2, "", 7)

            ' iCont is 0 when the folio exists but no line joined to a product, so the form warns
            ' that the document has no usable lines.
            If iCont = 0 Then
                IClsLlenaControl.Mensaje(LblInfo, PictureBox2, "El documento esta corrupto checar si tiene partidas", 3)
            End If
        Catch ex As Exception

            MessageBox.Show(ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Only non-empty input is checked. The existence test searches dtDocumento alone, without the
    ''' product join that llenar applies.
    ''' </summary>
    Private Sub TxtNoPedido_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNoPedido.LostFocus
        Try

            If TxtNoPedido.Text <> "" Then
                Dim DtReg = From pedido In dtDocumento
                            Where pedido("Cfolio") = TxtNoPedido.Text
                If DtReg.Count = 0 Then
                    IClsLlenaControl.Mensaje(LblInfo, PictureBox2, "El número de pedido no existe", 2)
                    limpia()
                Else
                    llenar()
                End If
            End If


        Catch ex As Exception

            MessageBox.Show(ex.Message)

        End Try
    End Sub


    Private Sub CmbTipoDoc_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbTipoDoc.SelectedIndexChanged


    End Sub
    ''' <summary>
    ''' Clears every control through limpiarControl, then empties the grid and status and resets the
    ''' totals and order number to their defaults.
    ''' </summary>
    Private Sub limpia()
        IClsLlenaControl.limpiarControl(Me, True)
        DgvPedidos.Rows.Clear()
        LblEdo.Text = ""
        TxtNeto.Text = "0.000"
        TxtImpuesto.Text = "0.000"
        TxtTotal.Text = "0.000"
        TxtNoPedido.Text = ""
    End Sub
End Class
End Namespace
