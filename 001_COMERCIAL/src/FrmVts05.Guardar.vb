' Stages products for a client's price list in the in-memory table dttClienteLista and writes its
' pending rows to the database. AgregarRegistro appends a row built from the entry fields, which
' gives it RowState Added. The save handler may first edit the row of the chosen product, logging
' and mailing a discount change. It then turns each Added row into an INSERT and each Modified row
' into an UPDATE on LISTA_v2. Every statement is built as text in one of two dialects chosen by
' sTipoSistema: FoxPro syntax when it equals "AdminPAQ", and quoted-string syntax with doubled
' quotes otherwise.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports excel = Microsoft.Office.Interop.Excel
Imports MSScriptControl

#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
Namespace COMERCIAL
Partial Public Class FrmVts05 ' Listas de precio * Comercialización
    Inherits System.Windows.Forms.Form

#Enable Warning BC42105 ' Function doesn't return a value on all code paths
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
#Enable Warning BC42105 ' Function doesn't return a value on all code paths

    ''' <summary>
    ''' Adds the product in idProd to the list only once. A duplicate leaves the table untouched,
    ''' selects the product code and reports it. The new row is only staged; nothing reaches the
    ''' database until tstGuardarCambios_Click finds it as Added.
    ''' </summary>
    Public Sub AgregarRegistro()
        Dim dtRows() As DataRow
        Dim existencias As Boolean
        Dim xdescuento As Decimal = 0
        Dim dttRow As DataRow

        ' idProd is concatenated unquoted into the DataTable filter, so it must hold numeric text;
        ' for example "15" gives the filter CIDPRODU01 = 15.
        dtRows = dttClienteLista.Select("CIDPRODU01 = " & idProd)
        existencias = dtRows.Any

        If existencias = True Then
            txtCProducto.SelectAll()
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "El producto ya fue asignado a este cliente", 2)
            txtCProducto.Focus()
            Exit Sub
        End If

        ' An empty box or a lone decimal point keeps the discount at 0. Any other text that is not
        ' a number makes CType throw.
        If txtDescuento.Text <> "" And txtDescuento.Text <> "." Then
            xdescuento = CType(txtDescuento.Text, Decimal)
        End If
        dttRow = dttClienteLista.NewRow

        dttRow.Item("CCODIGOP01") = txtCProducto.Text
        dttRow.Item("CNOMBREP01") = txtNomProducto.Text
        ' The price is stored as text with decim decimals, a leading zero and no grouping; for
        ' example, with decim = 2, 0.5 becomes "0.50".
        dttRow.Item("CPRECIO1") = FormatNumber(txtPrecioL.Text, decim, TriState.True, TriState.False, TriState.False)
        dttRow.Item("descuento") = xdescuento
        dttRow.Item("CLIENTEPRO") = txtCodCliente.Text
        dttRow.Item("CIMPORTE01") = uEmpaque
        dttRow.Item("FECHA_MOD") = ICLSLlenaControl.FechaServer()
        dttRow.Item("REVISION") = ""
        ' The INSERT in the save handler writes CARTA_A, MICROBIO, FLUORINADO and DOLARES as false
        ' constants rather than reading these columns.
        dttRow.Item("DOLARES") = False
        dttRow.Item("TIPOCAMBIO") = 0
        dttRow.Item("CARTA_A") = False
        dttRow.Item("MICROBIO") = False
        dttRow.Item("FLUORINADO") = False
        dttRow.Item("CIDCLIEN01") = idClien
        dttRow.Item("CIDPRODU01") = idProd

        ' Rows.Add gives the row RowState Added, which is what the save loop checks to choose an
        ' INSERT.
        dttClienteLista.Rows.Add(dttRow)

        ' With IncludeLeadingDigit off, 0 with decim = 2 shows as ".00". The discount check above
        ' lets that through to CType, which gives 0.
        txtPrecioProd.Text = FormatNumber(0, decim, TriState.False, TriState.True, TriState.False)
        txtPrecioL.Text = FormatNumber(0, decim, TriState.False, TriState.False, TriState.False)
        txtDescuento.Text = FormatNumber(0, decim, TriState.False, TriState.True, TriState.False)
        txtCodCliente.Text = ""

        txtCProducto.Text = ""
        txtCProducto.Focus()
        ' With idProd back at "0", the save handler skips its single-row edit until another
        ' product is chosen.
        idProd = "0"

        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Proceso terminado... Puede continuar", 3)
    End Sub

    ''' <summary>
    ''' Saves in three stages: an optional edit of the chosen product's row, with an audit log and a
    ''' mail when its discount changed; one statement per added or modified row; then a reset of the
    ''' form. Any exception ends the handler and shows its message in a message box.
    ''' </summary>
    Private Sub tstGuardarCambios_Click(sender As System.Object, e As System.EventArgs) Handles tstGuardarCambios.Click
        Dim respuesta As Integer = 0
        Dim equipo As String
        Dim usuario As String
        Dim fecha_dia As Date
        Dim xdescuento As Decimal = 0
        Dim dtRows() As DataRow

        Try
            ' respuesta becomes nonzero only when both code boxes are empty, and that cancels the
            ' whole save.
            If txtCCliente.Text = "" And txtCProducto.Text = "" Then respuesta = 6
            If respuesta = 0 Then
                tstMenu.Focus()
                If dgvListaClien.RowCount > 0 Then
                    ' datCargados is 1 while saving. LimpiarDatos sets it to 0, but the handler
                    ' then sets it to 5, so after a save it holds 5.
                    datCargados = 1

                    ' CDbl needs numeric text in idClien. A value of 0 skips both saving and
                    ' clearing.
                    If CDbl(idClien) <> 0 Then
                        ICLSLlenaControl.BloqueaControl(Me, True)
                        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo", 2)

                        ' The chosen product's row is edited only when idProd holds an id and
                        ' txtNomProducto is empty.
                        If idProd <> "0" And idProd <> Nothing Then
                            If txtNomProducto.Text = "" Then
                                If txtDescuento.Text <> "" And txtDescuento.Text <> "." Then
                                    xdescuento = CType(txtDescuento.Text, Decimal)
                                End If

                                'Actualiza al paso anterior
                                If xdescuento <> descuentoAnterior Then
                                    ' The logged date is the row's previous FECHA_MOD, read from
                                    ' the grid before the table row gets a new timestamp below.
                                    fecha_dia = Trim(dgvListaClien.CurrentRow.Cells("fecha_mod").Value)

                                    ' The user name is read over the rutatemp connection. The
                                    ' connection is then switched back to rutactual, so the log
                                    ' and list statements run against rutactual. Trimming uses
                                    ' ALLTRIM in the FoxPro dialect and RTRIM(LTRIM()) otherwise.
                                    CreaConnection(rutatemp, sTipoSistema)
                                    If sTipoSistema = "AdminPAQ" Then
                                        usuario = ICLSDevuelveDts.DevuelveValor("ALLTRIM(paterno) + ' ' + ALLTRIM(materno) + ' ' + ALLTRIM(nombre)", "tbl00001tk", "where iduser=" & FrmPrincipal.Susuario, "S").Trim
                                    Else
                                        usuario = ICLSDevuelveDts.DevuelveValor("RTRIM(LTRIM(paterno)) + ' ' + RTRIM(LTRIM(materno)) + ' ' + RTRIM(LTRIM(nombre))", "tbl00001tk", "where iduser=" & FrmPrincipal.Susuario, "S").Trim
                                    End If
                                    CreaConnection(rutactual, sTipoSistema)

                                    equipo = My.Computer.Name
                                    ' A user named N on machine M is logged as "N --> M".
                                    usuario = usuario & " --> " & equipo

                                    Dim Msj As Byte = 0
                                    ' The body lists client, product, and the old and new discount
                                    ' as percentages. The second text holds the client and product
                                    ' codes in brackets.
                                    Msj = IClsAutomatizacionOffice.EnvioCorreoElectronico(850, _
                                                                                          ("" & vbCr & "Cliente:         " & Trim(txtNomCliente.Text) & vbCr & _
                                                                                            "Producto:        " & Trim(dgvListaClien.CurrentRow.Cells("CNOMBREP01").Value) & vbCr & _
                                                                                            "Descuento Anterior: " & descuentoAnterior & "%" & vbCr & _
                                                                                            "Descuento Nuevo:    " & xdescuento & "%"), ("[Cliente: " & Trim(txtCCliente.Text) & _
                                                                                                                                                                                        ", Producto: " & Trim(codigoProd) & "]"))

                                    ' Results 0 and 2 show a message and 1 shows nothing. In every
                                    ' case the log insert below still runs.
                                    Select Case Msj
                                        Case 0
                                            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Error durante el envío del mensaje,  favor de intentarlo nuevamente", 4)

                                        Case 1

                                        Case 2
                                            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "La operación solicitada no se realizará, no tiene instalado MS Outlook", 3)

                                    End Select


                                    ' The log keeps the previous discount with state 'CV'; for
                                    ' example, a change from 5 to 8 logs descuento 5.
                                    If sTipoSistema = "AdminPAQ" Then
                                        ' FoxPro needs dates as {^yyyy/MM/dd HH:mm:ss} literals
                                        ' and strings built by LiteralFox.
                                        ICLSManttoTablas.operacion("INSERT INTO LOG_PRECIOS_V2 (CCODIGOP01, descuento, CLIENTE, FECHA, ESTADO, USUARIO) " _
                                                                           & "VALUES(" & LiteralFox(codigoProd) & ", " & descuentoAnterior & ", " & LiteralFox(Trim(txtCCliente.Text)) & ", {^" & fecha_dia.ToString("yyyy/MM/dd HH:mm:ss") & "}, 'CV', " & LiteralFox(usuario) & ")")
                                    Else
                                        ' Here dates are quoted as 'yyyyMMdd HH:mm:ss' and
                                        ' embedded quotes are doubled, so A'B becomes 'A''B'.
                                        ICLSManttoTablas.operacion("INSERT INTO LOG_PRECIOS_V2 (CCODIGOP01, descuento, CLIENTE, FECHA, ESTADO, USUARIO) " _
                                                                           & "VALUES('" & Replace(codigoProd, "'", "''") & "', " & descuentoAnterior & ", '" & Replace(Trim(txtCCliente.Text), "'", "''") & "', '" & fecha_dia.ToString("yyyyMMdd HH:mm:ss") & "', 'CV', '" & Replace(usuario, "'", "''") & "')")
                                    End If
                                End If

                                ' dtRows(0) needs a row for idProd. With none, indexing throws and
                                ' the catch shows the message.
                                dtRows = dttClienteLista.Select("CIDPRODU01 = " & idProd)

                                ' Each column is assigned only when its value differs, so an
                                ' unchanged column does not mark the row Modified. Any single
                                ' change is enough for the loop below to issue an UPDATE.
                                If dtRows(0).Item("descuento") <> xdescuento Then
                                    dtRows(0).Item("descuento") = xdescuento
                                End If

                                If dtRows(0).Item("CLIENTEPRO") <> Trim(txtCodCliente.Text) Then
                                    dtRows(0).Item("CLIENTEPRO") = Trim(txtCodCliente.Text)
                                End If


                                If dtRows(0).Item("FECHA_MOD") <> ICLSLlenaControl.FechaServer() Then
                                    dtRows(0).Item("FECHA_MOD") = ICLSLlenaControl.FechaServer()
                                End If

                            End If
                        End If

                        ' Only Added and Modified rows produce a statement. Unchanged and deleted
                        ' rows are passed over.
                        For Each row As DataRow In dttClienteLista.Rows
                            If row.RowState = DataRowState.Added Then
                                ' FECHA_MOD is read back as a Date so it can be formatted for
                                ' either dialect.
                                fecha_dia = row.Item("FECHA_MOD")

                                If sTipoSistema = "AdminPAQ" Then
                                    ' FoxPro form: the four flags are .F. and FECHA_CA is the
                                    ' empty date {}. The numeric columns are concatenated as their
                                    ' default text.
                                    ICLSManttoTablas.operacion("INSERT INTO LISTA_v2 (CIDCLIEN01, CIDPRODU01, descuento, TIPOCAMBIO, FECHA_MOD, CLIENTEPRO, CARTA_A, MICROBIO, FLUORINADO, DOLARES, REVISION, FECHA_CA) " _
                                                            & "VALUES(" & row.Item("CIDCLIEN01") & ", " & row.Item("CIDPRODU01") & ", " & row.Item("descuento") & ", " & row.Item("TIPOCAMBIO") & ", {^" & fecha_dia.ToString("yyyy/MM/dd HH:mm:ss") & "}, " & LiteralFox(row.Item("CLIENTEPRO").ToString()) & ", .F., .F., .F., .F., " & LiteralFox(row.Item("REVISION").ToString()) & ", {})")
                                Else
                                    ' The same insert in the other dialect, with the flags as 0
                                    ' and FECHA_CA as NULL.
                                    ICLSManttoTablas.operacion("INSERT INTO LISTA_v2 (CIDCLIEN01, CIDPRODU01, descuento, TIPOCAMBIO, FECHA_MOD, CLIENTEPRO, CARTA_A, MICROBIO, FLUORINADO, DOLARES, REVISION, FECHA_CA) " _
                                                           & "VALUES(" & row.Item("CIDCLIEN01") & ", " & row.Item("CIDPRODU01") & ", " & row.Item("descuento") & ", " & row.Item("TIPOCAMBIO") & ", '" & fecha_dia.ToString("yyyyMMdd HH:mm:ss") & "', '" & Replace(row.Item("CLIENTEPRO").ToString(), "'", "''") & "',0,0,0,0" & ", '" & Replace(row.Item("REVISION").ToString(), "'", "''") & "', NULL)")
                                End If

                            End If


                            ' Only descuento, FECHA_MOD and CLIENTEPRO change. The row is found by
                            ' its client and product ids.
                            If row.RowState = DataRowState.Modified Then
                                fecha_dia = row.Item("FECHA_MOD")

                                If sTipoSistema = "AdminPAQ" Then
                                    ICLSManttoTablas.operacion("UPDATE LISTA_v2 SET descuento = " & row.Item("descuento") & ", " _
                                                                       & "FECHA_MOD = {^" & fecha_dia.ToString("yyyy/MM/dd HH:mm:ss") & "}, " _
                                                                       & "CLIENTEPRO = " & LiteralFox(row.Item("CLIENTEPRO").ToString()) _
                                                                       & " WHERE CIDCLIEN01 = " & Trim(row.Item("CIDCLIEN01")) _
                                                                       & " AND CIDPRODU01 = " & Trim(row.Item("CIDPRODU01")))
                                Else
                                    ICLSManttoTablas.operacion("UPDATE LISTA_v2 SET descuento = " & row.Item("descuento") & ", " _
                                                                      & "FECHA_MOD = '" & fecha_dia.ToString("yyyyMMdd HH:mm:ss") & "', " _
                                                                      & "CLIENTEPRO = '" & Replace(row.Item("CLIENTEPRO").ToString(), "'", "''") & "'" _
                                                                      & " WHERE CIDCLIEN01 = " & Trim(row.Item("CIDCLIEN01")) _
                                                                      & " AND CIDPRODU01 = " & Trim(row.Item("CIDPRODU01")))
                                End If

                            End If

                        Next
                        ' Clearing runs only after every row has been written, so the reload
                        ' cannot drop pending Added or Modified rows first.
                        LimpiarDatos()

                        ICLSLlenaControl.BloqueaControl(Me, False)
                        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Proceso terminado... Puede continuar", 3)
                    End If
                    datCargados = 5
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Reloads the list through CargarClienLista and empties the product entry. Unlike
    ''' AgregarRegistro's ".00", the discount box gets a leading zero, for example "0.00" when decim
    ''' = 2.
    ''' </summary>
    Private Sub LimpiarDatos()
        CargarClienLista()
        datCargados = 0

        txtPrecioProd.Text = FormatNumber(0, decim, TriState.False, TriState.True, TriState.True)
        txtDescuento.Text = FormatNumber(0, decim, TriState.True, TriState.False, TriState.False)
        txtCodCliente.Text = ""

        txtCProducto.Text = ""
        txtCProducto.Focus()
        idProd = "0"
    End Sub

    ''' <summary>
    ''' Builds a FoxPro string literal. The value is wrapped in single quotes and each embedded
    ''' quote is spliced in as CHR(39), so A'B becomes 'A' + CHR(39) + 'B', and Nothing gives ''.
    ''' </summary>
    Private Function LiteralFox(valor As String) As String
        If valor Is Nothing Then valor = ""
        Return "'" & valor.Replace("'", "' + CHR(39) + '") & "'"
    End Function


End Class

End Namespace
