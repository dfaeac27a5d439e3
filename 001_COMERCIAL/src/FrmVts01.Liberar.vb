' Handles the release of a loaded sales order from this form: the password, the order state and a
' chain of checks must pass before anything is written. Configuration flags in tblconfiguraciontk
' (ident 12, 13, 14) decide which checks stop the release. It then records missing customer
' delivery dates, sends either a credit-limit notice or a materials-explosion notice by e-mail,
' and marks the document as printed. Finally it reloads the order's status into the shared
' estatusPedido field and the status label. Option Compare Text makes the string comparisons here,
' including the password check, case-insensitive.
Option Compare Text

Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System.Data.OleDb
Imports LORLEREL.Comercial
Imports LORLEREL.Comercial.Tools
Imports System.Drawing.Printing
Imports System.Globalization
Imports Excel = Microsoft.Office.Interop.Excel
Imports Interop.SDK_XEngine

Namespace COMERCIAL
Partial Public Class FrmVts01
    Inherits System.Windows.Forms.Form

    Private Sub tstLibera_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstLibera.Click
        Dim folioPedido As Decimal
        ' Orders past status 1 cannot be released, and because estatusPedido is refreshed at the
        ' end, a second click on an order that advanced is refused here.
        If estatusPedido > 1 Then
            IClsLlenaControl.Mensaje(LblInfo, picMensajes, "El pedido no se encuentra, en el área de responsabilidad", 3)
            LblInfo.Focus()
            txtPwd.Text = ""
        Else
            ' The folio is parsed with the invariant culture, so the value later written into SQL
            ' always uses a period as its decimal separator.
            If TxtNoPedido.Text = "" OrElse Not Decimal.TryParse(TxtNoPedido.Text, NumberStyles.Float, CultureInfo.InvariantCulture, folioPedido) Then
                IClsLlenaControl.Mensaje(LblInfo, picMensajes, "No se puede liberar el pedido, ya que no existe un documento cargado", 3)
                LblInfo.Focus()
                txtPwd.Text = ""
            Else
                If txtPwd.Text <> claveUser.Trim Then
                    IClsLlenaControl.Mensaje(LblInfo, picMensajes, "Proporcione la contraseña correcta", 6)
                    txtPwd.Text = ""
                    LblInfo.Focus()
                Else
                    ' With flag 13 on, an order where estructura() returns 0 is reported by e-mail
                    ' and the release stops whatever the mail result.
                    If CBool(IClsDevuelveDts.DevuelveValor("Validar", "tblconfiguraciontk", "WHERE ident = 13", "S")) Then
                        If estructura() = 0 Then ' No tiene estructura

                            Dim Mensaje As Byte

                            Dim vinfo As String
                            Dim ListisAux As String
                            vinfo = "los siguientes productos No cuentan con estructura" & Chr(13)
                            ListisAux = ""
                            ' The loop skips the grid's last row and lists only entries whose code
                            ' is non-empty.
                            For i1 = 0 To DgvPedidos.RowCount - 2
                                If arregloEstruct(i1).codigo > "" Then
                                    ' Each line pads the code to 15 characters and the description
                                    ' to 35, so a code "AB12" becomes "AB12" followed by 11 spaces
                                    ' before its description.
                                    ListisAux = ListisAux & Chr(13) & Mid(arregloEstruct(i1).codigo & Space(15), 1, 15) & Mid(arregloEstruct(i1).descrip & Space(35), 1, 35)
                                End If
                            Next
                            vinfo = vinfo & ListisAux
                            ' Result 1 means the send failed and 2 means Outlook is missing; any
                            ' other value shows no message.
                            Mensaje = IClsAutomatizacionOffice.EnvioCorreoElectronico(1, vinfo, TxtNoPedido.Text)
                            If Mensaje = 1 Then
                                IClsLlenaControl.Mensaje(LblInfo, picMensajes, "Error durante el envío de mensajes, la operación solicitada no se realizará, favor de intentarlo nuevamente", 5)
                            ElseIf Mensaje = 2 Then
                                IClsLlenaControl.Mensaje(LblInfo, picMensajes, "La operación solicitada no se realizará ya que esta computadora no tiene instalado MS Outlook", 4)
                            End If
                            Exit Sub
                        End If
                    Else
                        ' With flag 13 off, the notice is sent when estructura() returns 1, and
                        ' execution then continues to the remaining checks instead of stopping.
                        If estructura() = 1 Then ' No tiene estructura

                            Dim Mensaje As Byte

                            Dim vinfo As String
                            Dim ListisAux As String
                            vinfo = "los siguientes productos No cuentan con estructura" & Chr(13)
                            ListisAux = ""
                            For i1 = 0 To DgvPedidos.RowCount - 2
                                If arregloEstruct(i1).codigo > "" Then
                                    ListisAux = ListisAux & Chr(13) & Mid(arregloEstruct(i1).codigo & Space(15), 1, 15) & Mid(arregloEstruct(i1).descrip & Space(35), 1, 35)
                                End If
                            Next
                            vinfo = vinfo & ListisAux
                            Mensaje = IClsAutomatizacionOffice.EnvioCorreoElectronico(1, vinfo, TxtNoPedido.Text)
                            If Mensaje = 1 Then
                                IClsLlenaControl.Mensaje(LblInfo, picMensajes, "Error durante el envío de mensajes, la operación solicitada no se realizará, favor de intentarlo nuevamente", 5)
                            ElseIf Mensaje = 2 Then
                                IClsLlenaControl.Mensaje(LblInfo, picMensajes, "La operación solicitada no se realizará ya que esta computadora no tiene instalado MS Outlook", 4)
                            End If
                        End If
                    End If

                    ' The checks use different conventions: listaPrecio and fechacli stop on 1,
                    ' while ordencli, required only when flag 12 is on, stops on 0.
                    If listaPrecio() = 1 Then Exit Sub
                    If CBool(IClsDevuelveDts.DevuelveValor("Validar", "tblconfiguraciontk", "WHERE ident = 12 ", "S")) Then
                        If ordencli() = 0 Then Exit Sub
                    End If
                    If fechacli() = 1 Then Exit Sub
                    'Actualiza fechas de entrega

                    For x = 0 To DgvPedidos.RowCount - 1
                        ' A row is inserted only when the lookup for the movement id in column 12
                        ' yields the text "NULL", so existing customer dates are kept on repeated
                        ' releases.
                        If IClsDevuelveDts.DevuelveValor("Cidmovim01", "fecha_cliente", "WHERE Cidmovim01=" & DgvPedidos.Item(12, x).Value, "S") = "NULL" Then
                            Dim fechaeval As Date
                            fechaeval = DgvPedidos.Item(9, x).Value
                            ' Both the delivery and plan dates come from grid column 9 and are
                            ' written as a braced caret literal (year/month/day), with zero
                            ' movement counters and .F. for Tipo.
                            IClsManttoTablas.operacion("INSERT INTO fecha_cliente(Cfolio,Cidmovim01,Cfechaex01,Nummovfc,Fechaplan,Movplan,Tipo)value(" & folioPedido.ToString(CultureInfo.InvariantCulture) & "," & DgvPedidos.Item(12, x).Value & "," & fechaeval.ToString("{^yyyy/MM/dd}") & "," & 0 & "," & fechaeval.ToString("{^yyyy/MM/dd}") & "," & 0 & ",.F.)")

                        End If
                    Next

                    ' verifico si el pedido tiene planeado el producir o no

                    Dim diasProp As Byte
                    ' Flag 14 turns a diasProd() result of 0 into a stop before any document
                    ' update.
                    diasProp = diasProd()
                    'Habilitar Configuracion-Producto
                    If CBool(IClsDevuelveDts.DevuelveValor("Validar", "tblconfiguraciontk", "WHERE ident = 14 ", "S")) Then
                        If diasProp = 0 Then

                            Exit Sub
                        End If
                    End If
                    ' The document's Cimporte01 is zeroed before the credit check, whichever
                    ' branch follows.
                    IClsManttoTablas.operacion("UPDATE MGW10008 SET Cimporte01=0 WHERE Ciddocum01=" & idDetalle)
                    'Para clientes con credito- validar el monto
                    If verificaCredito() = 1 Then

                        Dim MensajeLimite As Byte
                        MensajeLimite = 0
                        MensajeLimite = IClsAutomatizacionOffice.EnvioCorreoElectronico(3, "El pedido: " & TxtNoPedido.Text & " no se mando a producir, debido a que " & Chr(13) & "el cliente: " & TxtNombre.Text & Chr(13) & "a excedido su límite de crédito ", TxtNoPedido.Text)
                        ' Only results 0 and 3 record follow-up 1 and mark the document printed;
                        ' on 1 or 2 the document stays unmarked, so the release can be retried.
                        Select Case MensajeLimite
                            Case 0, 3
                                seguimientos(1, "0")
                                IClsManttoTablas.operacion("UPDATE MGW10008 SET Cimpreso=1 WHERE Ciddocum01=" & idDetalle)
                                MsgBox("El cliente a excedido su límite de crédito")
                            Case 1
                                IClsLlenaControl.Mensaje(LblInfo, picMensajes, "Error durante el envío de mensajes, la operación solicitada no se realizará, favor de intentarlo nuevamente", 5)

                            Case 2
                                IClsLlenaControl.Mensaje(LblInfo, picMensajes, "La operación solicitada no se realizará ya que esta computadora no tiene instalado MS Outlook", 4)

                        End Select
                    Else

                        Dim Mensaje2 As Byte
                        Mensaje2 = Nothing
                        Dim vinfo As String
                        vinfo = ""
                        Dim vinfo2 As String

                        ' The header's spacing roughly lines up the titles with the 18- and
                        ' 30-character padded code and description columns built below.
                        vinfo2 = "El pedido: " & TxtNoPedido.Text & " se envio al area " & Chr(13) & "de Explosión de materiales" & Chr(13) & "Código" & Space(17) & "Descripción" _
                         & Space(30) & "Cantidad"

                        vinfo = ""
                        ' As above, the grid's last row is excluded; quantity comes from column 4
                        ' and is not padded.
                        For i2 = 0 To DgvPedidos.RowCount - 2
                            vinfo = vinfo & Chr(13) & Mid(Trim(DgvPedidos.Item(1, i2).Value) & Space(18), 1, 18) & Mid(Trim(DgvPedidos.Item(2, i2).Value) & Space(30), 1, 30) & Space(1) & DgvPedidos.Item(4, i2).Value
                        Next
                        vinfo2 = vinfo2 & vinfo

                        ' The summary is shown to the user before the e-mail is attempted, so it
                        ' appears even when sending fails.
                        MsgBox(vinfo2)
                        Mensaje2 = IClsAutomatizacionOffice.EnvioCorreoElectronico(2, vinfo2, TxtNoPedido.Text)
                        Select Case Mensaje2
                            ' Results 0 and 3 record follow-up 2 and mark the document printed,
                            ' like the credit branch but with its own follow-up code.
                            Case 0, 3
                                seguimientos(2, "0")
                                IClsManttoTablas.operacion("UPDATE MGW10008 SET Cimpreso=1 WHERE Ciddocum01=" & idDetalle)
                            Case 1
                                IClsLlenaControl.Mensaje(LblInfo, picMensajes, "Error durante el envío de mensajes, la operación solicitada no se realizará, favor de intentarlo nuevamente", 5)
                            Case 2
                                IClsLlenaControl.Mensaje(LblInfo, picMensajes, "La operación solicitada no se realizará ya que esta computadora no tiene instalado MS Outlook", 4)
                        End Select
                    End If

                    Dim resultadito As System.Data.DataTable
                    ' The first joined row gives the status concept key (column 0) and state id
                    ' (column 1), so the order must already have a seguimiento row with a type-10
                    ' concept.
                    resultadito = IClsDevuelveDts.DevuelveDTS("E.Clave,S.Estado,S.Etiquetas,S.Agrupa_lot,S.Observacio", "tblconceptostk as E INNER JOIN seguimiento as S ON E.Ident=S.Estado ", "WHERE Cfolio=" & folioPedido.ToString(CultureInfo.InvariantCulture) & " AND E.ctipodoc=10", 3).Tables(0)
                    ' Updating estatusPedido here is what makes the guard at the start of this
                    ' handler block later releases.
                    estatusPedido = resultadito.Rows(0)(1)
                    LblEdo.Text = Trim(resultadito.Rows(0)(0))
                End If
            End If
        End If
    End Sub
End Class
End Namespace
