' Handles keyboard editing of the order-lines grid DgvPedidos: moving between cells, appending a
' line, deleting one, and filling the product and warehouse cells from a search window. The shared
' field columna holds the column the user was last in. KeyUp and agregarRenglon update it, and
' desplegarVentana and Valid branch on it, so it must be current before a lookup runs. Product and
' warehouse lookups pick their tables and columns from OdbConnection.sTipoSistema, with one branch
' for AdminPAQ, one for LORLEREL I COMERCIAL and one for any other value. Valid keeps its own copy
' of the typed quantity in textGrid to limit its digits.
Imports System.Windows.Forms.CheckBox
Imports Microsoft.Office.Interop
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports System.Data.SqlClient
Imports System.Drawing.Imaging
Namespace COMERCIAL
Partial Public Class FrmPln06
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs after the grid has already handled the key, so CurrentCell is the cell the key moved
    ''' to. columna is compared before being refreshed and still names the previous column.
    ''' </summary>
    Private Sub DgvPedidos_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgvPedidos.KeyUp
        Try
            ' If the user leaves the code column while the warehouse cell is still blank, the
            ' cursor goes straight to the quantity cell of the same row.
            If e.KeyValue = Keys.Enter Or e.KeyValue = Keys.Left Or e.KeyValue = Keys.Right Or e.KeyValue = Keys.Up Then 'Ubica el producto 
                If columna = Ccodigo.Index Then
                    If DgvPedidos.Item(Calmacen.Index, DgvPedidos.CurrentRow.Index).Value = "" Then
                        DgvPedidos.CurrentCell = DgvPedidos(Ccantidad.Index, DgvPedidos.CurrentRow.Index)
                    End If
                End If

                columna = DgvPedidos.CurrentCell.ColumnIndex
                ubicarCelda(DgvPedidos.CurrentCell.ColumnIndex, DgvPedidos.CurrentRow.Index)

            ElseIf e.KeyValue = Keys.Down Then  'Si presiona enter hacia abajo, durante el codigo de producto ubica el cod prod. escrito
                columna = DgvPedidos.CurrentCell.ColumnIndex 'Me indica que columna esta seleccionada
                ubicarCelda(DgvPedidos.CurrentCell.ColumnIndex, DgvPedidos.CurrentRow.Index)

                ' Down on the last row adds a line when leaving either the last column or the
                ' quantity column or any column after it. Both cases require a product code and a
                ' warehouse and differ only in the severity of the message.
                If DgvPedidos.CurrentCell.ColumnIndex = ultimaCol And DgvPedidos.CurrentRow.Index + 1 = DgvPedidos.RowCount Then
                    If DgvPedidos.Item(Ccodigo.Index, DgvPedidos.CurrentRow.Index).Value <> "" And DgvPedidos.Item(Calmacen.Index, DgvPedidos.CurrentRow.Index).Value <> "" Then
                        Call agregarRenglon()
                    Else
                        ICLSLlenaControl.Mensaje(Me.LblInfo, Me.picMensajes, "Faltan datos por introducir", MensajeMsgBox.NUM_ADVERTENCIA)
                        Exit Sub
                    End If

                ElseIf columna >= Ccantidad.Index And DgvPedidos.CurrentRow.Index + 1 = DgvPedidos.RowCount Then
                    If DgvPedidos.Item(Ccodigo.Index, DgvPedidos.CurrentRow.Index).Value <> "" And DgvPedidos.Item(Calmacen.Index, DgvPedidos.CurrentRow.Index).Value <> "" Then
                        Call agregarRenglon()
                    Else
                        ICLSLlenaControl.Mensaje(Me.LblInfo, Me.picMensajes, "Faltan datos por introducir", MensajeMsgBox.NUM_ERROR)
                        Exit Sub
                    End If
                End If

            ElseIf e.KeyCode = Keys.F3 Then 'Despliega la ventana de F3
                Call desplegarVentana(Nothing)

            ElseIf e.KeyCode = Keys.Tab Then
                ' columna is not refreshed in this branch, so it still reflects the column set by
                ' the previous navigation key.
                If columna = ultimaCol Then
                    If DgvPedidos.Item(Ccodigo.Index, DgvPedidos.CurrentRow.Index).Value <> "" And DgvPedidos.Item(Calmacen.Index, DgvPedidos.CurrentRow.Index).Value <> "" Then 'Si tiene codigo de producto
                        ' On the last column of an inner row, Tab adds nothing. It only checks
                        ' that the row is complete.
                        If DgvPedidos.CurrentRow.Index = DgvPedidos.RowCount - 1 Then
                            Call agregarRenglon()
                        End If
                    Else
                        ICLSLlenaControl.Mensaje(Me.LblInfo, Me.picMensajes, "Faltan datos por introducir", MensajeMsgBox.NUM_ERROR)
                        Exit Sub
                    End If
                End If
            ElseIf e.KeyCode = Keys.Delete Then
                Dim sValor, idmovi, resp As String
                ' Reads the order's tracking state for this folio and series. "NULL" means there
                ' is no tracking row, and the line is then removed from the grid without touching
                ' the database.
                resp = iClsDevuelveDts.DevuelveValor("estado", "seguimiento", "WHERE tipodoc='OP' and cfolio=" & CLng(Val(Me.txtFolio.Text)) & "and serie='" & Me.Txtserie.Text.Replace("'", "''") & "'", "S").Trim

                ' DefaultButton2 makes "No" the default, so pressing Enter on the prompt keeps the
                ' line.
                If MsgBox("¿Deseas eliminar el registro seleccionado?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                    If DgvPedidos.RowCount > 0 Then
                        If resp <> "NULL" Then
                            ' When a tracking row exists, deletion is allowed only while its state
                            ' is 6. Any other state aborts before either the database or the grid
                            ' changes.
                            If CInt(resp) <> 6 Then
                                MsgBox("El pedido no se encuentra en el área de responsabilidad", MsgBoxStyle.Critical)
                                Exit Sub
                            End If
                            ' Only lines with a CidMov value have a stored movement, keyed by
                            ' that cell. The database delete runs before the grid
                            ' removal, so if it throws, the row stays in the grid.
                            If DgvPedidos.Item(CidMov.Index, DgvPedidos.CurrentRow.Index).Value <> "" Then
                                iClsManttoTablas.operacion("DELETE FROM transacciomovi WHERE idmovi=" & DgvPedidos.Item(CidMov.Index, DgvPedidos.CurrentRow.Index).Value)

                            End If
                        End If
                        DgvPedidos.Rows.Remove(DgvPedidos.CurrentRow)
                        Me.btnGrid.Visible = True
                        ' The grid is never left without rows. A blank line is added and the
                        ' cursor is placed on its first cell so typing can resume.
                        If DgvPedidos.RowCount = 0 Then
                            DgvPedidos.Rows.Add()
                            Call ubicarCelda(0, 0)
                        End If
                        ' Totals are recomputed after every removal, including removal of the last
                        ' line.
                        Call totalProd()
                    Else
                        ICLSLlenaControl.Mensaje(Me.LblInfo, Me.picMensajes, "No hay registros por eliminar", MensajeMsgBox.NUM_INFORMACION)
                    End If
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Appends a blank line and moves to its first cell, but only when the current line has both a
    ''' product code and a warehouse. Otherwise it shows which of the two is missing, checking the
    ''' code first.
    ''' </summary>
    Private Sub agregarRenglon()
        Me.ICLSLlenaControl.Mensaje(Me.LblInfo, Me.picMensajes, "", MensajeMsgBox.NUM_NULO)
        If DgvPedidos.Item(Ccodigo.Index, DgvPedidos.CurrentRow.Index).Value = "" Then
            ICLSLlenaControl.Mensaje(Me.LblInfo, Me.picMensajes, "No ha introducido el código de producto", MensajeMsgBox.NUM_ADVERTENCIA)
        ElseIf DgvPedidos.Item(Calmacen.Index, DgvPedidos.CurrentRow.Index).Value = "" Then
            ICLSLlenaControl.Mensaje(Me.LblInfo, Me.picMensajes, "No ha introducido el código de almacén", MensajeMsgBox.NUM_ADVERTENCIA)
        Else
            DgvPedidos.Rows.Add()
            ' Rows.Add appends at the end, so CurrentRow.Index + 1 is the new row only when the
            ' current row was the last one. The callers check this before calling.
            DgvPedidos.CurrentCell = DgvPedidos(0, DgvPedidos.CurrentRow.Index + 1) '2do paso.

            columna = DgvPedidos.CurrentCell.ColumnIndex
            ubicarCelda(Ccodigo.Index, DgvPedidos.CurrentRow.Index)
        End If
    End Sub

    ''' <summary>
    ''' Opens the search window for the column named by columna and writes the chosen value into the
    ''' current cell. It also returns that value through sCodProd. Nothing happens for the quantity
    ''' column or any other column.
    ''' </summary>
    Public Sub desplegarVentana(ByRef sCodProd As String)
        Try

            If columna = Ccodigo.Index Then
                Dim sValor As String = Nothing
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ' Only products with a row in estruc_producto whose padre is '0' can be
                    ' picked. Each filter ends in an open "AND " and is passed as a prefix, not as
                    ' a complete clause.
                    sValor = catalogoF3("Ccodigop01", "Cnombrep01", "Cidprodu01", "estruc_producto INNER JOIN mgw10005 ON estruc_producto.idprodu01=mgw10005.cidprodu01", "WHERE padre='0' AND CSTATUSP01 = 1 AND Ccodigop01 <> '(Ninguno)' AND ", FrmGen002_Busquedas)
                ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                    sValor = catalogoF3("CCODIGOPRODUCTO", "CNOMBREPRODUCTO", "CIDPRODUCTO", "estruc_producto INNER JOIN admProductos ON estruc_producto.idprodu01=admProductos.cidproducto", "WHERE padre='0' AND CSTATUSPRODUCTO = 1 AND CCODIGOPRODUCTO <> '(Ninguno)' AND ", FrmGen002_Busquedas)
                Else
                    sValor = catalogoF3("ProductKey", "ProductName", "ProductID", "estruc_producto INNER JOIN orgProduct ON estruc_producto.idprodu01=orgProduct.ProductID", "WHERE padre='0' AND ProductTypeID<>4 AND (DiscontinuedOn is null or DiscontinuedOn > GETDATE()) AND ", FrmGen002_Busquedas)
                End If
                ' An empty result leaves both the cell and sCodProd unchanged.
                If sValor <> "" Then
                    sCodProd = sValor
                    DgvPedidos.Item(Ccodigo.Index, DgvPedidos.CurrentRow.Index).Value = sValor
                    Call obtenerPrd()

                    Dim sID As String = Nothing
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        ' Looks for the chosen product's structure among products of type 1. The
                        ' other two branches filter by system-specific product-type columns
                        ' instead.
                        sID = iClsDevuelveDts.DevuelveBand("idprodu01", "Estruc_Producto INNER JOIN mgw10005 ON estruc_producto.idprodu01 = mgw10005.cidprodu01", "WHERE mgw10005.ccodigop01 = '" & Replace(CStr(DgvPedidos.Item(Ccodigo.Index, DgvPedidos.CurrentRow.Index).Value), "'", "''") & "' AND Ctipopro01=1")
                    ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                        sID = iClsDevuelveDts.DevuelveBand("idprodu01", "Estruc_Producto INNER JOIN admProductos ON estruc_producto.idprodu01 = admProductos.CIDPRODUCTO", "WHERE admProductos.CCODIGOPRODUCTO = '" & Replace(CStr(DgvPedidos.Item(Ccodigo.Index, DgvPedidos.CurrentRow.Index).Value), "'", "''") & "' AND CTIPOPRODUCTO=1")
                    Else
                        sID = iClsDevuelveDts.DevuelveBand("idprodu01", "estruc_producto INNER JOIN orgProduct ON estruc_producto.idprodu01=orgProduct.ProductID", "WHERE ProductKey = '" & Replace(CStr(DgvPedidos.Item(Ccodigo.Index, DgvPedidos.CurrentRow.Index).Value), "'", "''") & "' AND padre='0' AND ProductTypeID<>4")
                    End If
                    ' A zero result means no structure was found. The second query then tells a
                    ' product that exists in the catalog but lacks a structure apart from a code
                    ' that is not in the catalog at all. Only the first case warns.
                    If sID = 0 Then
                        Dim sValid As String = Nothing
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            sValid = iClsDevuelveDts.DevuelveValor("ccodigop01", "mgw10005", "WHERE mgw10005.ccodigop01 = '" & Replace(CStr(DgvPedidos.Item(Ccodigo.Index, DgvPedidos.CurrentRow.Index).Value), "'", "''") & "' AND Ctipopro01=1", "S")
                        ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                            sValid = iClsDevuelveDts.DevuelveValor("CCODIGOPRODUCTO", "admProductos", "WHERE admProductos.CCODIGOPRODUCTO = '" & Replace(CStr(DgvPedidos.Item(Ccodigo.Index, DgvPedidos.CurrentRow.Index).Value), "'", "''") & "' AND CTIPOPRODUCTO=1", "S")
                        Else
                            sValid = iClsDevuelveDts.DevuelveValor("ProductKey", "orgProduct", "WHERE ProductKey = '" & Replace(CStr(DgvPedidos.Item(Ccodigo.Index, DgvPedidos.CurrentRow.Index).Value), "'", "''") & "' AND ProductTypeID<>4", "S")
                        End If

                        If sValid <> "NULL" Then
                            MsgBox("El producto no cuenta con estructura... favor de avisar a ingeniería", MsgBoxStyle.Exclamation)
                        End If
                    End If
                End If
                ' After a product is chosen, the cursor goes to the name column, but only when
                ' that column is shown.
                If Cnombre.Visible = True Then DgvPedidos.CurrentCell = DgvPedidos(Cnombre.Index, DgvPedidos.CurrentRow.Index)
                DgvPedidos.Focus()

            ElseIf columna = Calmacen.Index Then
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    DgvPedidos(Calmacen.Index, DgvPedidos.CurrentRow.Index).Value = catalogoF3("Ccodigoa01", "Cnombrea01", "Cidalmacen", "Mgw10003", "WHERE ", FrmGen002_Busquedas)
                ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                    DgvPedidos(Calmacen.Index, DgvPedidos.CurrentRow.Index).Value = catalogoF3("Ccodigoalmacen", "Cnombrealmacen", "Cidalmacen", "admAlmacenes", "WHERE ", FrmGen002_Busquedas)
                Else
                    ' For systems other than the two named ones, the warehouse list is limited to
                    ' depots owned by the current company, OdbConnection.iIdEmpresa.
                    DgvPedidos(Calmacen.Index, DgvPedidos.CurrentRow.Index).Value = catalogoF3("DepotID", "DepotName", "DepotID", "orgDepot", "WHERE OwnedBusinessEntityID = " & OdbConnection.iIdEmpresa & " and ", FrmGen002_Busquedas)
                End If
                ' The warehouse value is returned even when it is empty.
                sCodProd = DgvPedidos.Item(Calmacen.Index, DgvPedidos.CurrentRow.Index).Value
                DgvPedidos.Focus()

            ElseIf columna = Ccantidad.Index Then


            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' KeyPress filter for the grid's editing control. In the quantity column it admits digits, a
    ''' point and Backspace within length limits. In the code and warehouse columns the key starts a
    ''' search instead of being typed.
    ''' </summary>
    Private Sub Valid(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim letra As Char
        Dim decEnteros, decMaxCantidad As Integer
        Try
            letra = e.KeyChar
            ' Worked case: with decCantidad = 2, "123.4" has one decimal and a length of 5, within
            ' 11 + 2 + 1, so a digit is appended to give "123.45". The next digit is refused
            ' because the decimal part already has 2 digits.
            decEnteros = 11 'declara el numero de enteros.

            If Ccantidad.Index = columna Then
                decMaxCantidad = decCantidad 'maximos decimales.
            End If

            If columna = Ccantidad.Index Then
                If Char.IsDigit(letra) Or letra = ChrW(Keys.Back) Or letra = "." Then
                    If letra <> ChrW(Keys.Back) Then
                        If textGrid.Contains(".") Then
                            ' textGrid must mirror what the cell holds, because limits are judged
                            ' on it rather than on the control's text. Every accepted key is
                            ' appended to it.
                            If textGrid.Split(".")(1).ToString.Length < decMaxCantidad And (textGrid.Length > decEnteros + decMaxCantidad + 1) = False Then
                                textGrid = textGrid & letra
                                e.Handled = False
                            Else
                                e.Handled = True
                            End If
                        Else
                            ' With no point yet, text is accepted while its length is at most 11 +
                            ' decMaxCantidad. The point itself is also accepted here and starts
                            ' the decimal part.
                            If (textGrid.Length > decEnteros + decMaxCantidad) = False Then
                                textGrid = textGrid & letra
                                e.Handled = False
                            Else
                                e.Handled = True
                            End If
                        End If
                    Else
                        ' Backspace trims the copy but leaves e.Handled unset, so the control
                        ' still deletes the character.
                        If textGrid.Length > 0 Then
                            textGrid = textGrid.Substring(0, textGrid.Length - 1)
                        End If
                    End If
                Else
                    e.Handled = True
                End If
            Else
                If DgvPedidos.CurrentCell.ColumnIndex = Ccodigo.Index Then
                    ' The pressed character is passed to the search window through
                    ' OdbConnection.sTextoF3 as its starting text and is cleared afterward so
                    ' later F3 searches start empty.
                    OdbConnection.sTextoF3 = e.KeyChar
                    Dim sValor As String = Nothing
                    ' desplegarVentana chooses the catalog from columna, not from the current
                    ' cell, so the two must agree for the right search to open.
                    Call desplegarVentana(sValor)

                    Me.DgvPedidos.EndEdit()
                    ' The returned value is written after EndEdit so the cell shows the chosen
                    ' code. If the search returns nothing, sValor stays Nothing and the cell is
                    ' cleared.
                    Me.DgvPedidos.Item(Ccodigo.Index, Me.DgvPedidos.CurrentRow.Index).Value = sValor
                    OdbConnection.sTextoF3 = ""
                ElseIf DgvPedidos.CurrentCell.ColumnIndex = Calmacen.Index Then
                    OdbConnection.sTextoF3 = e.KeyChar
                    Dim sValor As String = Nothing
                    Call desplegarVentana(sValor)

                    Me.DgvPedidos.EndEdit()
                    Me.DgvPedidos.Item(Calmacen.Index, Me.DgvPedidos.CurrentRow.Index).Value = sValor
                    OdbConnection.sTextoF3 = ""
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
End Namespace
