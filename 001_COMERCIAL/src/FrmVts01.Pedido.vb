' Loads an order chosen by folio into the form and handles its cancellation. When TxtNoPedido
' loses focus, the folio is looked up in dtDocumento, and llenar joins its lines with dtProducto,
' fills the header from the first line and adds one grid row per line. It also totals quantities
' through busca and reads the order's tracking row to set the state label and enabled buttons.
' BtnCanPedido_Click uses the folio and idDetalle left by llenar to mark the document cancelled
' and record state 6 through seguimientos, and limpia resets the controls before each load.
Namespace COMERCIAL
Partial Public Class FrmVts01
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Besides filling controls, sets the shared idCli, idDetalle, estado, estatusPedido and
    ''' ordCli1 that the validation and cancellation code reads later.
    ''' </summary>
    Private Sub llenar()
        Try

            limpia()
            txtPwd.Enabled = True

            ' Lines in warehouse 13 are left out, and the folio is compared as text with the box
            ' content.
            Dim result = (From pedido In dtDocumento.AsEnumerable Join producto In dtProducto.AsEnumerable On pedido("CIDPRODU01") Equals producto("CIDPRODU01") Where pedido.Field(Of Integer)("Cidalmacen") <> 13 And pedido.Field(Of [Object])("Cfolio").ToString = TxtNoPedido.Text Select pedido, producto)

            Dim idM As Integer = 0
            Dim dtClie As DataTable


            ' arreglo gets result.Count + 1 slots, enough for busca to write at any line index.
            ReDim arreglo(result.Count)


            For Each registro In result

                ' Header fields are taken from the first line only.
                If idM = 0 Then
                    TxtFecha.Text = Date.Parse(registro.pedido("Cfecha").ToString)
                    idCli = registro.pedido("cidclien01").ToString
                    TxtNombre.Text = registro.pedido("Crazonso01").ToString
                    TxtRfc.Text = registro.pedido("crfc").ToString
                    TxtFechaVen.Text = Date.Parse(registro.pedido("Cfechave01").ToString)

                    TxtNeto.Text = FormatNumber(registro.pedido("Cnetosinimp").ToString, , TriState.True)
                    TxtImpuesto.Text = FormatNumber(registro.pedido("Cimpuestos").ToString, , , , TriState.False)
                    TxtTotal.Text = FormatNumber(registro.pedido("Ctotal").ToString, , TriState.True)
                    idDetalle = registro.pedido("CIDDOCUM01").ToString
                    ' The first address row becomes the fiscal address and a second one, if
                    ' present, the shipping address; with none, the load stops before any grid row
                    ' is added.
                    dtClie = IClsDevuelveDts.DevuelveDTS("CNOMBREC01,CCOLONIA,CCIUDAD,CPAIS", "MGW10011", "WHERE CIDCATAL01=" & registro.pedido("Cidclien01").ToString).Tables("MGW10011")

                    If dtClie.Rows.Count = 0 Then
                        MsgBox("Debe asignar la dirección fiscal")
                        Exit Sub
                    End If

                    TxtDirCli.Text = Trim(dtClie.Rows(0).Item("CNOMBREC01").ToString) & " " & Trim(dtClie.Rows(0).Item("CCOLONIA").ToString) & " " & Trim(dtClie.Rows(0).Item("CCIUDAD").ToString) & " " & Trim(dtClie.Rows(0).Item("CPAIS").ToString)
                    ordCli1 = Trim(registro.pedido("CTextoex01").ToString)

                    If dtClie.Rows.Count > 1 Then
                        TxtDirEnv.Text = Trim(dtClie.Rows(1).Item("CNOMBREC01").ToString) & " " & Trim(dtClie.Rows(1).Item("CCOLONIA").ToString) & " " & Trim(dtClie.Rows(1).Item("CCIUDAD").ToString) & " " & Trim(dtClie.Rows(1).Item("CPAIS").ToString)
                    Else
                        TxtDirEnv.Text = "N/A"
                    End If

                    ' estado becomes 3 when cunidade01 is above zero, otherwise 2.
                    If registro.pedido("cunidade01").ToString > 0.0 Then
                        estado = 3
                    Else
                        estado = 2
                    End If

                End If

                DgvPedidos.Rows.Add()
                ' Columns are filled by position, and listaPrecio reads columns 0 and 7 by index,
                ' so reordering the grid changes what it compares.
                DgvPedidos.Item(0, idM).Value = Trim(registro.producto("Ccodigop01").ToString)
                DgvPedidos.Item(1, idM).Value = Trim(registro.producto("Cnombrep01").ToString)
                DgvPedidos.Item(2, idM).Value = FormatNumber(registro.pedido("Cunidades").ToString, , TriState.True)
                DgvPedidos.Item(3, idM).Value = FormatNumber(registro.pedido("Cprecio").ToString, , , , TriState.True)
                DgvPedidos.Item(4, idM).Value = FormatNumber(registro.pedido("Cdescuento").ToString, , TriState.True)
                DgvPedidos.Item(5, idM).Value = FormatNumber(registro.pedido("Cprepaga01").ToString, , TriState.True)
                DgvPedidos.Item(6, idM).Value = registro.pedido("Cretenci01").ToString
                DgvPedidos.Item(7, idM).Value = FormatNumber(registro.pedido("Cantidade01").ToString, , TriState.True)
                DgvPedidos.Item(8, idM).Value = Trim(registro.pedido("Cimporte01").ToString)
                Dim dato As String = Mid(registro.pedido("Cfechaex01").ToString, 1, 10)

                ' Blank values and 30/12/1899, the zero OLE Automation date, leave the expiry cell
                ' empty.
                If Mid(registro.pedido("Cfechaex01").ToString, 1, 5) <> "" And dato <> "30/12/1899" Then
                    DgvPedidos.Item(9, idM).Value = Mid(registro.pedido("Cfechaex01").ToString, 1, 10)
                End If

                DgvPedidos.Item(10, idM).Value = Trim(registro.pedido("Cobserva01").ToString)
                DgvPedidos.Item(11, idM).Value = registro.producto("CidProdu01").ToString
                DgvPedidos.Item(12, idM).Value = registro.pedido("Cidmovim01").ToString
                DgvPedidos.Item(13, idM).Value = registro.pedido("Cidalmacen").ToString
                ' idM, the grid row index, serves busca as the count of earlier lines.
                busca(registro.pedido("CIDPRODU01").ToString, registro.pedido("Cidalmacen").ToString _
                      , registro.pedido("Cunidades").ToString, idM, Trim(registro.producto("Cnombrep01").ToString))

                idM += 1
            Next
            TxtCodigo.Text = IClsDevuelveDts.DevuelveValor("Ccodigoc01", "mgw10002", "WHERE  Cidclien01=" & idCli, "S")

            Dim dt As DataTable
            ' The concept key (Clave) of the order's tracking state gives the label text, and the
            ' other columns restore the checkboxes and the cancellation reason.
            dt = IClsDevuelveDts.DevuelveDTS("E.Clave,S.Estado,S.Etiquetas,S.Agrupa_lot,S.Observacio", "tblconceptostk as E INNER JOIN seguimiento as S ON E.Ident=S.Estado ", "WHERE Cfolio=" & TxtNoPedido.Text & " AND E.ctipodoc=10").Tables("tblconceptostk")

            If estado = 0 Then
                LblEdo.Text = "Surtido!!!"
            Else
                If dt.Rows.Count > 0 Then
                    LblEdo.Text = Trim(dt.Rows(0).Item(0))
                Else
                    LblEdo.Text = "Sin liberar"
                    estatusPedido = 0
                End If
            End If

            If dt.Rows.Count > 0 Then
                estatusPedido = dt.Rows(0).Item(1)
                ChkEtiqueta.Checked = dt.Rows(0).Item(2)
                ChkReetiqueta.Checked = dt.Rows(0).Item(3)
                CmbMotivo.SelectedValue = dt.Rows(0).Item(4)
            End If

            ' States below 3 allow cancel and request, 3 or 7 allow only request, and other states
            ' above 3 allow both; with estado not 0 the release, verify and shipment tools are
            ' disabled.
            If estado = 0 Then
                If estatusPedido < 3 Then
                    GrpMotivo.Enabled = True
                    BtnCanPedido.Enabled = True
                    BtnSolicitud.Enabled = True
                Else
                    If estatusPedido = 3 Or estatusPedido = 7 Then
                        BtnCanPedido.Enabled = False
                        BtnSolicitud.Enabled = True
                    Else
                        If estatusPedido > 3 Then
                            GrpMotivo.Enabled = True
                            BtnCanPedido.Enabled = True
                            BtnSolicitud.Enabled = True
                        End If
                    End If
                End If

                Grpetiqueta.Enabled = True
                TstEmbarque.Enabled = True
                tstLibera.Enabled = True
                tstVerifica.Enabled = True
            Else
                GrpMotivo.Enabled = False
                Grpetiqueta.Enabled = True
                TstEmbarque.Enabled = False
                tstLibera.Enabled = False
                tstVerifica.Enabled = False
            End If
            IClsLlenaControl.TrimDataGridView(DgvPedidos)

            IClsLlenaControl.Mensaje(LblInfo, picMensajes)
        Catch ex As System.Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Checks run in order: reason chosen, confirmation, password equal to claveUser, numeric
    ''' folio; only after all pass is anything written.
    ''' </summary>
    Private Sub BtnCanPedido_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCanPedido.Click

        Try
            Dim motivo As String
            IClsLlenaControl.Mensaje(LblInfo, picMensajes)
            If CmbMotivo.Text = "" Then
                IClsLlenaControl.Mensaje(LblInfo, picMensajes, "Debe selecionar un motivo para la cancelación del documento", 4)
                Exit Sub
            End If

            If MsgBox("Deseas cancelar este documento..verifica si tu motivo de cancelación es el correcto!!", MsgBoxStyle.YesNo Or MsgBoxStyle.Information) = vbYes Then

                If txtPwd.Text <> claveUser.Trim Then
                    IClsLlenaControl.Mensaje(LblInfo, picMensajes, "Proporcione la contraseña correcta", 8)
                    txtPwd.Text = ""
                    LblInfo.Focus()
                    Exit Sub
                End If

                If Not IsNumeric(TxtNoPedido.Text) Then
                    IClsLlenaControl.Mensaje(LblInfo, picMensajes, "El número de pedido no existe", 2)
                    Exit Sub
                End If

                ' Marks the document cancelled on MGW10008 for this folio and idDetalle, with
                ' Cafectado cleared.
                IClsManttoTablas.operacion("UPDATE MGW10008 SET Ccancelado=1,Cafectado=0,Cimpreso =1 " & _
                                           "WHERE cfolio = " & TxtNoPedido.Text & " AND CIDDOCUM01 = " & idDetalle)

                ' The reason's SelectedValue is stored as the observation with state 6.
                motivo = CmbMotivo.SelectedValue
                seguimientos(6, motivo)

                IClsLlenaControl.limpiarControl(Me)
                DgvPedidos.Rows.Clear()

                TxtNoPedido.Text = ""
                TxtNoPedido.Focus()
                IClsLlenaControl.Mensaje(LblInfo, picMensajes, "El pedido ha sido cancelado", 12)

            End If

        Catch ex As System.Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub TxtNoPedido_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtNoPedido.LostFocus

        Try
            ' The string comparison is true for any non-empty text.
            If TxtNoPedido.Text > "" Then

                Dim result = From tbl In dtDocumento.AsEnumerable Where tbl.Field(Of [Object])("Cfolio").ToString = TxtNoPedido.Text
                If result.Count = 0 Then
                    IClsLlenaControl.Mensaje(LblInfo, picMensajes, "El número de pedido no existe", 2)
                    limpia()
                Else
                    ' llenar calls limpia again and then sets GrpMotivo from the order's state.
                    limpia()
                    GrpMotivo.Enabled = True
                    llenar()
                End If
            End If


        Catch ex As System.Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub CmbTipoDoc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbTipoDoc.SelectedIndexChanged
        ' The chosen document type is kept in tipoDocto.
        tipoDocto = CmbTipoDoc.SelectedValue
    End Sub

    Private Sub limpia()
        IClsLlenaControl.limpiarControl(Me)
        DgvPedidos.Rows.Clear()
        ChkEtiqueta.Checked = False
        ChkReetiqueta.Checked = False
        GrpMotivo.Enabled = False
        LblEdo.Text = ""
        ' Totals are reset to the three-decimal zero text.
        TxtNeto.Text = "0.000"
        TxtImpuesto.Text = "0.000"
        TxtTotal.Text = "0.000"
    End Sub
End Class
End Namespace
