' Handles the product side of a client price-list form: product lookup, a percentage that turns
' the list price into a sale price, loading the client's saved list, and adding a product to it.
' ConsultaProducto fills the product boxes, idProd, txtPrecioL and uEmpaque. The txtDescuento
' handlers then keep txtPrecioProd equal to the entered percent of txtPrecioL. tstAgregar_Click
' validates those same boxes and, when MUdP is 1, may replace the price with a computed unit cost
' before calling AgregarRegistro. Every query branches on OdbConnection.sTipoSistema, because each
' system uses different table and column names.
Namespace COMERCIAL
Partial Public Class FrmVts05
    Inherits System.Windows.Forms.Form

#Region "DLL'S"
#End Region 'FIN DLL'S

#Region "DECLARACION DE TABLAS"
#End Region 'FIN DE DECLARACION DE TABLAS

#Region "DECLARACION DE VARIABLES"
#End Region 'FIN DE DECLARACION DE VARIABLES

#Region "CONSULTA PRODUCTOS"
    Private Sub ConsultaProducto()

        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "")

        Try

            ' The search settings differ per system only in table and column names. Both
            ' conditions keep active products of type 1.
            If OdbConnection.sTipoSistema <> "AdminPAQ" Then
                OdbConnection.GCampo1 = "CCODIGOPRODUCTO"
                OdbConnection.GCampo2 = "CNOMBREPRODUCTO"
                OdbConnection.GCampo3 = "CIDPRODUCTO"
                OdbConnection.Gtabla = "admProductos"
                OdbConnection.GCondicion = "WHERE CSTATUSPRODUCTO = 1 AND CTIPOPRODUCTO = 1 AND"
            Else
                OdbConnection.GCampo1 = "CCODIGOP01"
                OdbConnection.GCampo2 = "CNOMBREP01"
                OdbConnection.GCampo3 = "CIDPRODU01"
                OdbConnection.Gtabla = "mgw10005"
                OdbConnection.GCondicion = "WHERE cstatusp01 = 1 AND CTIPOPRO01 = 1 AND"
            End If

            ' The OdbConnection fields are written just before BuscaF3 runs. The chosen code, name
            ' and id are then read back from FrmGen002_Busquedas.
            ICLSConfiguraControl.BuscaF3(Me.txtCProducto)
            Me.txtCProducto.Text = Trim(FrmGen002_Busquedas.GCodigo)
            Me.txtNomProducto.Text = Trim(FrmGen002_Busquedas.GDescripcion)
            idProd = Trim(FrmGen002_Busquedas.Gidentificador)

            ' The percent, sale price and client code are reset on every lookup, so no value from
            ' the previous product carries over.
            Me.txtDescuento.Text = FormatNumber(0, decim)

            Me.txtPrecioProd.Text = FormatNumber(0, decim)

            txtCodCliente.Text = ""

            ' This is a string comparison, so any non-empty idProd takes the price branch. An
            ' empty one resets the list price and sets idProd to "0".
            If idProd > "" Then
                Dim dttPrecio = New DataTable
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ' Single quotes in the code are doubled before being placed inside the quoted
                    ' SQL literal.
                    dttPrecio = ICLSDevuelveDts.DevuelveDTS("CPRECIO1, CIMPORTE01", "mgw10005", "WHERE cstatusp01 = 1 AND CTIPOPRO01 = 1 AND CCODIGOP01 = '" & Replace(Trim(txtCProducto.Text), "'", "''") & "'").Tables(0)
                Else
                    dttPrecio = ICLSDevuelveDts.DevuelveDTS("CPRECIO1,CIMPORTEEXTRA1 as CIMPORTE01", "admProductos", "WHERE CSTATUSPRODUCTO = 1 AND CTIPOPRODUCTO = 1 AND CCODIGOPRODUCTO = '" & Replace(Trim(txtCProducto.Text), "'", "''") & "'").Tables(0)
                End If
                ' Only the first row is read. If the code matches no row, the resulting exception
                ' is caught below and shown in a message box.
                txtPrecioL.Text = FormatNumber(dttPrecio.Rows(0).Item("CPRECIO1").ToString(), decim)
                uEmpaque = CDec(dttPrecio.Rows(0).Item("CIMPORTE01").ToString())
                ' A zero list price disables the percent box, so no sale price can be derived from
                ' it.
                If txtPrecioL.Text = "0" Or txtPrecioL.Text = "0.0" Or txtPrecioL.Text = "0.00" Then
                    ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "No existe el precio del producto en lista de precios 1 de LORLERELi", 1I)
                    txtDescuento.Enabled = 0
                Else
                    txtDescuento.Enabled = 1
                End If

            Else
                txtPrecioL.Text = FormatNumber(0, decim)
                idProd = "0"
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub cmdF3Clientes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdF3Clientes.Click
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "")

        ConsultaCliente()
    End Sub

    Private Sub cmdF3Productos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdF3Productos.Click
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "")
        ConsultaProducto()
    End Sub

#End Region 'FIN DE CONSULTAR PRODUCTOS

#Region "CARGAR CLIENTES"
    '---------------------- AQUI SE VUELVEN A CARGAR LOS DAtOS QUE TIENE EL USUARIO ------------------

    Private Sub CargarClienLista()


        ' datCargados stays 0 unless the whole load succeeds. An exception skips the assignment to
        ' 1.
        datCargados = 0
        Try
            Dim ds As DataSet = New DataSet
            '---------------------- SE CARGA LA INFORMACION DEL CLIENTE ------------------
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' All three branches alias their columns to the same names (CCODIGOP01,
                ' CNOMBREP01, CIMPORTE01, CIDPRODU01). This lets the grid code below hide columns
                ' by one set of names for every system.
                ds = ICLSDevuelveDts.DevuelveDTS("P.CCODIGOP01, P.CNOMBREP01, L.descuento, L.CLIENTEPRO, ALLTRIM(STR(P.CIMPORTE01)) AS CIMPORTE01, L.FECHA_MOD, L.CARTA_A, L.REVISION, L.MICROBIO, L.FLUORINADO, L.DOLARES, L.TIPOCAMBIO, L.CIDCLIEN01, P.CIDPRODU01, P.CPRECIO1", "LISTA_v2 L INNER JOIN mgw10005 P ON P.CIDPRODU01 = L.CIDPRODU01", "WHERE L.CIDCLIEN01 = " & idClien & " ORDER BY CCODIGOP01", 1)
            ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                ds = ICLSDevuelveDts.DevuelveDTS("P.CCODIGOPRODUCTO as CCODIGOP01,P.CNOMBREPRODUCTO as CNOMBREP01,L.descuento,L.CLIENTEPRO,RTRIM(LTRIM(STR(P.CIMPORTEEXTRA1))) AS CIMPORTE01,L.FECHA_MOD,L.CARTA_A,L.REVISION,L.MICROBIO,L.FLUORINADO,L.DOLARES,L.TIPOCAMBIO,L.CIDCLIEN01,P.CIDPRODUCTO as CIDPRODU01,P.CPRECIO1", "LISTA_v2 L INNER JOIN admProductos P ON P.CIDPRODUCTO=L.CIDPRODU01", "WHERE L.CIDCLIEN01 = " & idClien & " ORDER BY CCODIGOPRODUCTO", 0)
            Else
                ds = ICLSDevuelveDts.DevuelveDTS("P.ProductKey as CCODIGOP01,P.ProductName as CNOMBREP01,L.descuento,L.CLIENTEPRO,RTRIM(LTRIM(STR(P.CIMPORTEEXTRA1))) AS CIMPORTE01,L.FECHA_MOD,L.CARTA_A,L.REVISION,L.MICROBIO,L.FLUORINADO,L.DOLARES,L.TIPOCAMBIO,L.CIDCLIEN01,P.ProductID as CIDPRODU01,P.CPRECIO1", "LISTA_v2 L INNER JOIN orgProduct P ON P.ProductID=L.CIDPRODU01", "WHERE L.CIDCLIEN01 = " & idClien & " ORDER BY ProductKey", 1)
            End If

            '------------------- SE CARAGAN LOS PRODUCTOS DEL CLIENTE SELECCIONADO ------------------
            dttClienteLista = ds.Tables(0)

            dgvListaClien.DataSource = dttClienteLista

            ' The exchange rate and both internal ids stay in the bound table but are hidden from
            ' the grid.
            dgvListaClien.Columns("TIPOCAMBIO").Visible = 0

            dgvListaClien.Columns("CIDCLIEN01").Visible = 0

            dgvListaClien.Columns("CIDPRODU01").Visible = 0

            ' Trimming runs only when there are rows. AcceptChanges then makes the trimmed values
            ' the unchanged baseline of dttClienteLista.
            If dgvListaClien.Rows.Count > 0 Then
                ICLSLlenaControl.TrimDataGridView(dgvListaClien)
                dttClienteLista.AcceptChanges()
                dgvListaClien.ClearSelection()
            End If
            datCargados = 1


        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


#End Region

#Region "DESCUENTO"

    Private Sub txtDescuento_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDescuento.KeyUp
        ' KeyCode 46 is Delete and 8 is Backspace. Deletions are handled on KeyUp, when the text
        ' already holds the edited value.
        If e.KeyCode = 46 Or e.KeyCode = 8 Then
            If txtDescuento.Text <> "" Then
                valor = txtDescuento.Text
                ' The accepted range is 0 to 1001 inclusive. For example, 80 with a list price of
                ' 125 gives ajuste 0.8 and a sale price of 100, formatted to decim places.
                If IsNumeric(valor) AndAlso CDbl(valor) >= 0 AndAlso CDbl(valor) <= 1001 Then
                    ajuste = CDbl(valor) / 100


                    txtPrecioProd.Text = CStr((ajuste * CDbl(txtPrecioL.Text)))

                    txtPrecioProd.Text = FormatNumber(txtPrecioProd.Text, decim)

                End If
            Else
                ' Clearing the box shows a zero sale price instead of leaving the old one.
                txtPrecioProd.Text = FormatNumber(0, decim)

            End If
        End If
    End Sub

    Private Sub txtDescuento_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescuento.KeyPress
        Dim key As String
        key = CStr(e.KeyChar)
        ICLSLlenaControl.numeros(e, txtDescuento, 0, decim)
        ' Only digits, the point and the minus sign trigger a recalculation. A candidate
        ' containing only "-" fails IsNumeric and changes nothing.
        If key = "1" Or CStr(e.KeyChar) = "2" Or key = "3" Or key = "4" Or key = "5" Or _
        key = "6" Or key = "7" Or key = "8" Or key = "9" Or key = "0" Or key = "." Or _
        key = "-" Then
            ' KeyPress fires before the typed character reaches the box, so the candidate value is
            ' the current text with the selected part replaced by this key at the caret.
            valor = txtDescuento.Text.Remove(txtDescuento.SelectionStart, txtDescuento.SelectionLength).Insert(txtDescuento.SelectionStart, key)
            ' For example, text "1" with the caret at the end and key "5" gives "15". With a list
            ' price of 200, that is ajuste 0.15 and a sale price of 30.
            If IsNumeric(valor) AndAlso CDbl(valor) >= 0 AndAlso CDbl(valor) <= 1001 Then

                ajuste = CDbl(valor) / 100

                txtPrecioProd.Text = CStr((ajuste * CDbl(txtPrecioL.Text)))

                txtPrecioProd.Text = FormatNumber(txtPrecioProd.Text, decim)
            End If
        End If

    End Sub

    Private Sub txtDescuento_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescuento.TextChanged
        ' Each edit clears the message area, including any message set just before the text
        ' changed.
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "")

        If txtDescuento.Text <> "" And txtDescuento.Text <> "." Then
            ' A lone "." is skipped so CDec is not applied to it. Above 1000.99, a warning is
            ' shown and the sale price is zeroed.
            If CDec(txtDescuento.Text) > 1000.99 Then
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "El % de ajuste del producto no puede ser mayor de 1000")
                txtPrecioProd.Text = FormatNumber("0.00", decim)
            End If
        End If

    End Sub

#End Region

#Region "AGREGAR PRODUCTO A LISTA"

    Private Sub tstAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstAgregar.Click
        ' All checks run before bandera is tested. The message shown is the last one that failed,
        ' and focus ends on the client box if both selections are missing.
        Dim bandera As Integer = 0
        If txtNomProducto.Text = "" Then
            txtCProducto.Text = ""
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Favor de seleccionar un producto")
            txtCProducto.Focus()
            bandera = 1
        End If
        If txtNomCliente.Text = "" Then
            txtCCliente.Text = ""
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Favor de seleccionar un cliente")
            txtCCliente.Focus()
            bandera = 1
        End If

        ' The text is compared numerically against 0.
        If txtPrecioL.Text = 0 Then

            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "El precio del producto de AminPAQ no puede ser 0")
            bandera = 1
        End If

        ' OrElse stops before the numeric comparison, so an empty box or a lone "." never reaches
        ' it.
        If txtDescuento.Text = "" OrElse txtDescuento.Text = "." OrElse txtDescuento.Text = 0 Then

            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "El % de ajuste no puede ser igual a 0")
            bandera = 1

        End If

        If bandera = 1 Then
            Exit Sub
        End If
        ' When MUdP is not 1, the record is added without any cost check.
        If MUdP = 1 Then
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo")
            Dim Costo As Double
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' edoCost and Costo are read for the product in idProd, which ConsultaProducto
                ' set.
                edoCost = CInt(ICLSDevuelveDts.DevuelveValor(" cmetodoc01 ", "mgw10005 ", "WHERE  cidprodu01=" + idProd, "S"))
                Costo = ICLSDevuelveDts.DevuelveValor(" ccostoes01 ", " mgw10005 ", " WHERE  cidprodu01=" + idProd, "S")
            Else
                edoCost = CInt(ICLSDevuelveDts.DevuelveValor("CMETODOCOSTEO", "admProductos", "WHERE CIDPRODUCTO=" & idProd, "S"))
                Costo = CDbl(ICLSDevuelveDts.DevuelveValor("CCOSTOESTANDAR", " admProductos ", "WHERE CIDPRODUCTO=" + idProd, "S"))
            End If

            ' The unit cost is computed only when the stored cost is positive and edoCost is 2.
            If Costo > 0 And edoCost = 2 Then
                Dim CostoUnit As Double = IClsFuncionesAdminPAQ.CalculaCosto(CInt(idProd))
                ' This uses the same formula as the percent handlers: percent / 100 × list price.
                Dim CostoLista As Double = (CDbl(txtDescuento.Text) / 100) * CDbl(txtPrecioL.Text)
                ' The branch is taken only when CostoUnit is strictly greater than CostoLista. Equal
                ' values fall through and add the entered price unchanged.
                If CostoUnit > CostoLista Then
                    ' The sale price is raised to the unit cost and shown in red.
                    txtPrecioProd.Text = FormatNumber(CostoUnit, decim)
                    txtPrecioProd.ForeColor = Color.Red
                    ' The percent is recomputed from that cost. For example, a cost of 50 on a
                    ' list price of 200 gives 25. Setting the text fires TextChanged, which clears
                    ' the waiting message.
                    txtDescuento.Text = CDbl(txtPrecioProd.Text) / CDbl(txtPrecioL.Text) * 100

                    If MessageBox.Show("¿Desea agregar el precio sugerido? " & vbCrLf & "$ " & FormatNumber(CostoUnit, decim), "Precio de Venta", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                        AgregarRegistro()
                    Else
                        ' Answering No adds nothing and returns focus to the percent box, so it
                        ' can be edited.
                        txtDescuento.Focus()
                    End If
                Else
                    AgregarRegistro()
                End If
            Else
                AgregarRegistro()
            End If
        Else
            AgregarRegistro()
        End If
    End Sub


#End Region

End Class
End Namespace
