Option Explicit On

Namespace COMERCIAL
Partial Public Class FrmVts01
    Inherits System.Windows.Forms.Form

#Region "Eventos botones Menu"
    Private Sub TstEmbarque_Click(sender As Object, e As EventArgs) Handles TstEmbarque.Click
        Beep()
        'validamos el estatus del pedido para saber si se encuentra en el área de embarque
        If estatusPedido <> CInt("89") And estatusPedido <> CInt("264") And estatusPedido <> CInt("390") Then
            IClsLlenaControl.Mensaje(LblInfo, picMensajes, "El pedido no se encuentra en el área de responsabilidad", CInt("2"))
            LblInfo.Focus()
            txtPwd.Text = ""
            Exit Sub
        End If
        'EN CASO DE QUE NO SE HAYA CARGADO UN PEDIDO NO EJECUTARA LA LIBERACION
        If TxtNoPedido.Text = "" Then
            IClsLlenaControl.Mensaje(LblInfo, picMensajes, "No se puede liberar el pedido, ya que no debido a que no hay un pedido cargado", CInt("2"))
            LblInfo.Focus()
            txtPwd.Text = ""
            Exit Sub
        End If
        ' En la siguiente condición compara el password ingresado por el usuario con la clave asignado para suspender el documento.
        If txtPwd.Text <> claveUser.Trim() Then
            IClsLlenaControl.Mensaje(LblInfo, picMensajes, "Proporcione la contraseña correcta", CInt("1"))
            txtPwd.Text = ""
            LblInfo.Focus()
            Exit Sub
        End If

        Dim dtsEstatus As DataTable
        ' Envio de correos para los pedidos que no cuentan con estructura si"peticion==1", están activos para su comprobación
        If IClsDevuelveDts.DevuelveValor("Validar", "tblconfiguraciontk", "WHERE ident = 13", "S") Then
            'Cargamos el array y consultamos si tiene estructura 
            'si contiene estructura peticion es diferente a "uno"
            If estructura = 1 Then
                'Se cargan las variables
                Dim Resp2 As Byte = 3
                Dim Cuerpo2 As String = "Los siguientes productos no cuentan con estructura" & vbCr
                Dim RenglonDr As String = ""
                'Se recorre el Arreglo de productos
                For i = 0 To DgvPedidos.RowCount - 2 - 1
                    'Si el Producto no cuenta con estructura 
                    If arregloEstruct(i).codigo <> "" Then
                        'Se genera un renglón con el codigo y la descripcion del producto
                        RenglonDr = RenglonDr & vbCr & Mid(arregloEstruct(i).codigo & Space(2), 3, Len(arregloEstruct(i).codigo)) & Mid(arregloEstruct(i).descrip & Space(50), 9, Len(arregloEstruct(i).codigo))
                    End If
                Next
                Cuerpo2 += RenglonDr
                'Se envia el correo
                Resp2 = CByte(IClsAutomatizacionOffice.EnvioCorreoElectronico(369, Cuerpo2, TxtNoPedido.Text))
                'Se comparan las respuestas 
                Select Case Resp2
                    Case 0, 3
                    Case 1
                        IClsLlenaControl.Mensaje(LblInfo, picMensajes, "Error durante el envío de mensajes, la operación solicitada no se realizará, favor de intentarlo nuevamente", 3)
                    Case 2
                        IClsLlenaControl.Mensaje(LblInfo, picMensajes, "La operación solicitada no se realizará ya que esta computadora no tiene instalado MS Outlook", 2)
                End Select
                Exit Sub
            End If
            'si contiene estructura peticion es diferente a "dos"
        Else
            If estructura = 2 Then
                'Se cargan las variables
                Dim Resp2 As Byte = 2
                Dim Cuerpo2 As String = "los siguientes productos No cuentan con estructura" & vbCr
                Dim RenglonDr As String = ""
                'Se recorre el Arreglo de productos
                For i = 0 To DgvPedidos.RowCount - 2 - 1
                    'Si el Producto no cuenta con estructura 
                    If arregloEstruct(i).codigo <> "" Then
                        'Se genera un renglón con el codigo y la descripcion del producto
                        RenglonDr = RenglonDr & vbCr & Mid(arregloEstruct(i).codigo & Space(2), 3, Len(arregloEstruct(i).codigo)) & Mid(arregloEstruct(i).descrip & Space(50), 9, Len(arregloEstruct(i).codigo))

                    End If
                Next
                Cuerpo2 += RenglonDr
                'Se envia el correo
                Resp2 = CByte(IClsAutomatizacionOffice.EnvioCorreoElectronico(370, Cuerpo2, TxtNoPedido.Text))
                'Se comparan las respuestas 
                Select Case Resp2
                    Case 0, 3
                    Case 1
                        IClsLlenaControl.Mensaje(LblInfo, picMensajes, "Error durante el envío de mensajes, la operación solicitada no se realizará, favor de intentarlo nuevamente", 2)
                    Case 2
                        IClsLlenaControl.Mensaje(LblInfo, picMensajes, "La operación solicitada no se realizará ya que esta computadora no tiene instalado MS Outlook", 2)
                End Select
            End If
        End If
        ' #########################################Se verifica la forma de envio del documento########################################
        'Si es lista de precio(obra) la fecha compromiso no se agregara al MGW10008, en caso que se require, el agente de 
        'ventas debe enviarla desde el ERP
        If listaPrecio() = 1 Then
            GoTo omitirCondicional
        End If

        ' #########################################Verificación si es preventa######################################
        If IClsDevuelveDts.DevuelveValor("Validar", "tblconfiguraciontk", "WHERE ident = 12 ", "S") Then
            ' Si el pedido es directo y tiene orden de compra, manda un correo cuando existan productos que no cuentan con suficientes existenics
            If ordencli() = 1 Then
                GoTo omitirCondicional
            End If
        End If
        'La fecha compromiso no se modificara en el caso de que el pedido no tenga productos con existencia
        If exisProd() = 0 Then
            GoTo omitirCondicional
        End If
        If fechacli() = 0 Then
            GoTo omitirCondicional
        End If
        Dim fecha As Date
        ' ############################### Condicional para la toma de fecha compromiso ################################
        For i As Integer = 0 To DgvPedidos.RowCount - 1
            If IClsDevuelveDts.DevuelveValor("Cidmovim01", "fecha_cliente", "WHERE Cidmovim01=" & DgvPedidos.Item(12, i).Value, "S") = "NULL" Then
                fecha = CDate(DgvPedidos.Item(9, i).Value)
                'Insertamos los datos en la tabla de respaldo 
                IClsManttoTablas.operacion("INSERT INTO fecha_cliente(Cfolio,Cidmovim01,Cfechaex01,Nummovfc,Fechaplan,Movplan,Tipo)value(" &
                Val(TxtNoPedido.Text) & "," & DgvPedidos.Item(12, i).Value & "," & fecha.ToString("{^yyyy/MM/dd}") & ",0," & fecha.ToString("{^yyyy/MM/dd}") & ",0,.T.)")
            End If
        Next

        ' ############################################ Modifica la el valor del pedido ################################
        IClsManttoTablas.operacion("UPDATE MGW10008 SET Cimporte01=1 WHERE Ciddocum01=" & idDetalle)
        If verificaCredito() = 1 Then
            MsgBox("El cliente a excedido su límite de crédito", MsgBoxStyle.Critical)
            ' Si el cliente tiene créditos caducos manda un mensaje al área de embarques y otro al agente de ventas
            ' responsable del cliente
            Dim RespAviso As Byte = 3
            Dim msg As String = "El pedido: " & TxtNoPedido.Text & " no se embarco, debido a que " & vbCr & "el cliente: " & TxtNombre.Text & vbCr & "a excedido su límite de crédito "
            RespAviso = IClsAutomatizacionOffice.EnvioCorreoElectronico(341, msg, TxtNoPedido.Text)
            Select Case RespAviso
                Case 0, 3
                    ' En este caso la operació se ha realizado y el mensaje se ha enviado correctamente
                    seguimientos(0, "0")
                    ' Se actualiza el MGW10008
                    IClsManttoTablas.operacion("UPDATE MGW10008 SET Cimpreso=1 WHERE Ciddocum01=" & idDetalle)
                Case 1
                    IClsLlenaControl.Mensaje(LblInfo, picMensajes, "Error durante el envío de mensajes, la operación solicitada no se realizará, favor de intentarlo nuevamente", 5)
                Case 2
                    IClsLlenaControl.Mensaje(LblInfo, picMensajes, "La operación solicitada no se realizará ya que esta computadora no tiene instalado MS Outlook", 5)
            End Select
        Else
            ' Sino se actualiza el MGW10008
            Dim Respuesta = CByte("7")
            Dim mensaje = "El pedido: " & TxtNoPedido.Text & vbCr & "se encuentra en el área de embarques "
            ' ##################################################Envio de mensaje al área de embarqes###########################
            Respuesta = CByte(IClsAutomatizacionOffice.EnvioCorreoElectronico(340, mensaje, TxtNoPedido.Text))
            ' ##################################################Envio de mensaje al área de embarqes###########################
            Select Case Respuesta
                Case 0, 3
                    seguimientos(0, "0")
                    ' Se actualiza el MGW10008
                    IClsManttoTablas.operacion("UPDATE MGW10008 SET Cimpreso=1 WHERE Ciddocum01=" & idDetalle)
                Case 1
                    IClsLlenaControl.Mensaje(LblInfo, picMensajes, "Error durante el envío de mensajes, la operación solicitada no se realizará, favor de intentarlo nuevamente", CInt("3"))
                Case 2
                    IClsLlenaControl.Mensaje(LblInfo, picMensajes, "La operación solicitada no se realizará ya que esta computadora no tiene instalado MS Outlook", CInt("2"))
            End Select
        End If
        dtsEstatus = IClsDevuelveDts.DevuelveDTS("E.Clave,S.Estado,S.Etiquetas,S.Agrupa_lot,S.Observacio", "tblconceptostk as E INNER JOIN seguimiento as S ON E.Ident=S.Estado ", "WHERE Cfolio=" & Val(TxtNoPedido.Text) & " AND E.ctipodoc=10", CByte("0")).Tables(0)
        estatusPedido = CInt(dtsEstatus.Rows(0).Item(1))
        LblEdo.Text = Trim(dtsEstatus.Rows(0).Item(0))
OmitirCondicional:
    End Sub

    Private Sub BtnSolicitud_Click(sender As Object, e As EventArgs) Handles BtnSolicitud.Click
        Beep()
        Dim IntentificadorSupeden As String
        Try
            ' Elimina mensaje
            IClsLlenaControl.Mensaje(LblInfo, picMensajes, "", CInt("2"))
            If CmbMotivo.Text = "" Then
                IClsLlenaControl.Mensaje(LblInfo, picMensajes, "Debes de selecionar un motivo para la suspensión del documento", CInt("5"))
                Exit Sub
            End If
            Dim Respuesta = MsgBox("Desea suspender este documento... verifica si tu motivo de suspensión es el correcto!!", CInt("4"))
            If Respuesta = vbYes Then
                ' En la siguiente condición compara el password ingresado por el usuario con la clave asignado para suspender el documento.
                If txtPwd.Text <> claveUser.Trim() Then
                    IClsLlenaControl.Mensaje(LblInfo, picMensajes, "Proporcione la contraseña correcta", CInt("4"))
                    txtPwd.Text = ""
                    LblInfo.Focus()
                    Exit Sub
                End If

                ' ##################################################Envio de mensaje al área de ventas#####################################

                Dim Depto = Trim(IClsDevuelveDts.DevuelveValor("Depto", "tblconceptostk", "WHERE Ident=" & estatusPedido & " AND ctipodoc=10", "S"))
                Dim Respuesta2 = CByte("7")
                Respuesta2 = CByte(IClsAutomatizacionOffice.EnvioCorreoElectronico(343, vbCr & "Se suspendio el pedido: " & vbCr & "Folio:                     " & Trim(TxtNoPedido.Text) & vbCr & "Motivo de Suspención:      " & Trim(CmbMotivo.Text) & vbCr & "De la manera más atenta solicito la supención del pedido antes mencionado ", TxtNoPedido.Text))
                Select Case Respuesta2
                    Case 0, 3
                        ' IntentificadorSupeden contra esta variable se realiza la comparación para saber si el pedido se 
                        ' puede surtir
                        IntentificadorSupeden = CmbMotivo.SelectedValue

                        Dim InsertEtiquetas As String
                        Dim InsertReetiquetas As String
                        If ChkEtiqueta.Checked Then
                            InsertEtiquetas = ".T."
                        Else
                            InsertEtiquetas = ".F."
                        End If
                        If ChkReetiqueta.Checked Then
                            InsertReetiquetas = ".T."
                        Else
                            InsertReetiquetas = ".F."
                        End If

                        Dim Fechserv = IClsLlenaControl.FechaServer()

                        IClsManttoTablas.operacion("INSERT INTO Seguimientolog (cFolio,Estado,Depto,Etiquetas,Agrupa_lot,Observacio,Fecha)value(" &
                                                          Val(TxtNoPedido.Text) & "," & estatusPedido & ",'" & Trim(Depto) & "'," & InsertEtiquetas & "," & InsertReetiquetas & "," &
                                                          IntentificadorSupeden & "," & Fechserv.ToString("{^yyyy/MM/dd HH:mm:ss}") & ")")
                        MsgBox("Se ha solicitado la suspención del pedido")
                    Case 1
                        IClsLlenaControl.Mensaje(LblInfo, picMensajes, "Error durante el envío de mensajes, la operación solicitada no se realizará, favor de intentarlo nuevamente", CInt("1"))
                    Case 2
                        IClsLlenaControl.Mensaje(LblInfo, picMensajes, "La operación solicitada no se realizará ya que esta computadora no tiene instalado MS Outlook", CInt("3"))
                End Select
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try
    End Sub
#End Region

    Private Sub tstVerifica_Click(sender As Object, e As EventArgs) Handles tstVerifica.Click
        Beep()
        If TxtNoPedido.Text = "" Then
            IClsLlenaControl.Mensaje(LblInfo, picMensajes, "Debe de cargar un pedido", CInt("7"))
            Exit Sub
        End If
        If verificaCredito() = 1 Then
            IClsLlenaControl.Mensaje(LblInfo, picMensajes, "El cliente a excedido su limite de crédito...", CInt("4"))
        Else
            IClsLlenaControl.Mensaje(LblInfo, picMensajes, "El cliente tiene autorización de crédito", CInt("6"))
        End If

    End Sub

End Class
End Namespace
