' Screen for a price list with a percentage adjustment: it looks up a customer and a product by
' code and shows each one's name, id and list price. On load it picks one of three database
' layouts from OdbConnection.sTipoSistema. It then opens the connection and reads the margin flag
' (MUdP) and the decimal count (decim), so Load must run before any other handler. The form fields
' BbanderaF3, idClien, idProd, decim and uEmpaque carry state between handlers. A code lookup runs
' on LostFocus only when F3 was the last key pressed in that box.
Namespace COMERCIAL
Partial Public Class FrmVts05
    Inherits System.Windows.Forms.Form

    Private Sub FRMVTS05_v2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        rutactual = FrmPrincipal.PRutaEmpresa

        ' The first system type reads the mgw tables and gets a substring of the path, the third
        ' keeps the whole path, and any other type uses a fixed name.
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            rutatemp = Mid(rutactual, 28, rutactual.LastIndexOf("\"))

        ElseIf OdbConnection.sTipoSistema <> "LORLEREL I COMERCIAL" Then
            rutatemp = "CompacWAdmin"
        Else
            rutatemp = rutactual
        End If

        ' This runs before any DevuelveValor or DevuelveDTS call, because those calls read from
        ' this connection.
        OdbConnection.CreaConnection(rutactual, sTipoSistema)

        ICLSConfiguraControl.InicializaForm(Me, "Lista de Precios con % de Ajuste - Carta de Aprobación")
        ' The table and column names differ for each system type, but each branch fills the same
        ' two fields, MUdP and decim.
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            MUdP = ICLSDevuelveDts.DevuelveValor(" cbanmarg01 ", "mgw10000 ", "", "S")
            decim = ICLSDevuelveDts.DevuelveValor(" cdecimal02 ", " mgw10000 ", "", "S")
        ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
            MUdP = ICLSDevuelveDts.DevuelveValor("CBANMARGENUTILIDAD", "admParametros", "", "S")
            decim = ICLSDevuelveDts.DevuelveValor("CDECIMALESPRECIOVENTA", " admParametros", "", "S")
        Else
            'Colocamos este valor de 0 para que tome el siguiente valor que es BanMARGENUTILIDADPrecio
            MUdP = 0
            decim = ICLSDevuelveDts.DevuelveValor("Value", " engParameter", "where [key] like 'CPUnitPriceDecimal'", "S")
        End If
        ' decim sets how many decimals every price and discount box shows; for example, if decim
        ' is 2, FormatNumber(0, decim) shows zero with two decimal places.
        txtPrecioProd.Text = FormatNumber(0, decim)
        txtPrecioL.Text = FormatNumber(0, decim)

        Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 3)
    End Sub

    Private Sub FRMVTS05_v2_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed

    End Sub

    Private Sub tstSalir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tstSalir.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Any key other than F3 sets the flag back to 0, including Enter. So a code that is typed by
    ''' hand and left with Enter or Tab does not trigger the lookup in LostFocus.
    ''' </summary>
    Private Sub txtCCliente_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCCliente.KeyDown
        Select Case e.KeyCode
            Case Keys.F3
                BbanderaF3 = 1
                ConsultaCliente()
                ' Tab moves focus away, so LostFocus runs with the flag still at 1 and loads the
                ' code that the search returned.
                SendKeys.Send("{TAB}")
            Case Else
                BbanderaF3 = 0
        End Select
    End Sub

    Private Sub txtCCliente_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCCliente.KeyPress
        If e.KeyChar = Convert.ToChar(Keys.Return) Then 'ENTER
            SendKeys.Send("{TAB}") 'Bajamos el foco al siguiente control
        End If
    End Sub

    ''' <summary>
    ''' The flag is checked first, so a plain Tab does nothing. The code's single quotes are doubled
    ''' before the code goes into the SQL literal, and only customer types 1 and 2 are matched.
    ''' </summary>
    Private Sub txtCCliente_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCCliente.LostFocus
        Try
            If BbanderaF3 = 1 Then
                Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 0)

                If txtCCliente.Text <> "" Then
                    Dim DtsCli As New DataSet

                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        DtsCli = ICLSDevuelveDts.DevuelveDTS("DISTINCT CRAZONSO01 AS nombre, CIDCLIEN01 AS id", " mgw10002 ", "WHERE CCODIGOC01 = '" & Replace(Trim(txtCCliente.Text), "'", "''") & "' AND (CTIPOCLI01 = 1 OR CTIPOCLI01 = 2)", 1)
                    Else
                        DtsCli = ICLSDevuelveDts.DevuelveDTS("DISTINCT CRAZONSOCIAL AS nombre, CIDCLIENTEPROVEEDOR AS id", " admClientes", "WHERE CCODIGOCLIENTE = '" & Replace(Trim(txtCCliente.Text), "'", "''") & "' AND (CTIPOCLIENTE = 1 OR CTIPOCLIENTE = 2)", 1)
                    End If
                    ' Any new customer lookup clears the discount and txtCodCliente before the
                    ' results arrive.
                    txtDescuento.Text = FormatNumber(0, decim)

                    txtCodCliente.Text = ""
                    If DtsCli.Tables(0).Rows.Count > 0 Then
                        idClien = DtsCli.Tables(0).Rows(0).Item("id").ToString
                        txtNomCliente.Text = Trim(UCase(DtsCli.Tables(0).Rows(0).Item("nombre").ToString))

                        CargarClienLista()
                    Else
                        idClien = "0"
                        ' Clone copies the columns of dttClienteLista but none of its rows, so the
                        ' grid keeps its layout and shows no rows.
                        Dim ndtt2 As DataTable = dttClienteLista.Clone
                        Me.dgvListaClien.DataSource = ndtt2

                        Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Registro no encontrado", 2)
                    End If
                Else
                    ' An empty code leaves idClien unchanged but clears any list shown in the
                    ' grid.
                    If Me.dgvListaClien.Rows.Count > 0 Then
                        Dim ndtt As DataTable = dttClienteLista.Clone
                        Me.dgvListaClien.DataSource = ndtt
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Editing the code clears the name, so a name never stays next to a code it does not match.
    ''' </summary>
    Private Sub txtCCliente_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCCliente.TextChanged
        Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 1)
        txtNomCliente.Text = ""
    End Sub

    Private Sub txtCProducto_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCProducto.KeyDown
        Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 1)
        Select Case e.KeyCode
            Case Keys.F3
                BbanderaF3 = 1
                ConsultaProducto()
                SendKeys.Send("{TAB}")
            Case Else
                BbanderaF3 = 0
        End Select
    End Sub

    Private Sub txtCProducto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCProducto.KeyPress
        If e.KeyChar = Convert.ToChar(Keys.Return) Then 'ENTER
            SendKeys.Send("{TAB}") 'Bajamos el foco al siguiente control
        End If
    End Sub

    ''' <summary>
    ''' This works the same way as the customer lookup, but only active products (status 1) of type
    ''' 1 are matched. On a match it also loads the list price and CIMPORTE01.
    ''' </summary>
    Private Sub txtCProducto_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCProducto.LostFocus
        Try
            If BbanderaF3 = 1 Then
                Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 0)
                If txtCProducto.Text <> "" Then
                    Dim DtsProd As New DataSet
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        DtsProd = ICLSDevuelveDts.DevuelveDTS("DISTINCT CNOMBREP01 AS nombre, CIDPRODU01 AS id, CPRECIO1, CIMPORTE01", "mgw10005", "WHERE cstatusp01 = 1 AND CTIPOPRO01 = 1 AND CCODIGOP01 = '" & Replace(Trim(txtCProducto.Text), "'", "''") & "'", 2)
                    Else
                        DtsProd = ICLSDevuelveDts.DevuelveDTS("DISTINCT CNOMBREPRODUCTO AS nombre, CIDPRODUCTO AS id, CPRECIO1, CIMPORTEEXTRA1 as CIMPORTE01", "admProductos", "WHERE CSTATUSPRODUCTO = 1 AND CTIPOPRODUCTO = 1 AND CCODIGOPRODUCTO = '" & Replace(Trim(txtCProducto.Text), "'", "''") & "'", 1)
                    End If
                    txtDescuento.Text = FormatNumber(0, decim)

                    txtCodCliente.Text = ""
                    If DtsProd.Tables(0).Rows.Count > 0 Then
                        idProd = DtsProd.Tables(0).Rows(0).Item("id").ToString
                        txtNomProducto.Text = Trim(UCase(DtsProd.Tables(0).Rows(0).Item("nombre").ToString))
                        txtPrecioL.Text = FormatNumber(DtsProd.Tables(0).Rows(0).Item("CPRECIO1").ToString, decim)
                        ' CDec fails on an empty or non-numeric value; the Catch below then shows
                        ' the message, and uEmpaque keeps its old value.
                        uEmpaque = CDec(DtsProd.Tables(0).Rows(0).Item("CIMPORTE01").ToString)
                    Else
                        ' When no product is found, the price is set to zero and idProd to "0", so
                        ' no old product stays selected.
                        txtPrecioL.Text = FormatNumber(0, decim)
                        idProd = "0"
                        Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Registro no encontrado", 3)

                    End If

                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' idProd is reset on every edit, so a stale product id cannot outlive a changed code.
    ''' </summary>
    Private Sub txtCProducto_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCProducto.TextChanged
        Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 1)
        txtNomProducto.Text = ""
        idProd = "0"
    End Sub

    ''' <summary>
    ''' This fills the shared OdbConnection search fields (three columns, a table and a WHERE
    ''' prefix) and then opens the F3 search through BuscaF3. Each GCondicion ends in AND, so it is
    ''' only the start of a WHERE clause.
    ''' </summary>
    Private Sub ConsultaCliente()
        Call ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 0)

        Try
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                OdbConnection.GCampo1 = "CCODIGOC01"
                OdbConnection.GCampo2 = "CRAZONSO01"
                OdbConnection.GCampo3 = "CIDCLIEN01"
                OdbConnection.Gtabla = "mgw10002"
                OdbConnection.GCondicion = "WHERE (CTIPOCLI01 = 1 OR CTIPOCLI01 = 2) AND"
            ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                OdbConnection.GCampo1 = "CCODIGOCLIENTE"
                OdbConnection.GCampo2 = "CRAZONSOCIAL"
                OdbConnection.GCampo3 = "CIDCLIENTEPROVEEDOR"
                OdbConnection.Gtabla = "admClientes"
                OdbConnection.GCondicion = "WHERE (CTIPOCLIENTE = 1 OR CTIPOCLIENTE = 2) AND"
            Else
                OdbConnection.GCampo1 = "be.BusinessEntityKey"
                OdbConnection.GCampo2 = "be.OfficialName"
                OdbConnection.GCampo3 = "c.CustomerID"
                OdbConnection.Gtabla = "orgCustomer c left join orgBusinessEntity be on c.BusinessEntityID = be.BusinessEntityID"
                ' For the third system type, customers are limited to the current company
                ' (iIdEmpresa). A null BlackListStatusID counts as 0, so only status 3 is left
                ' out, and entities owned by the company are skipped.
                OdbConnection.GCondicion = "WHERE c.OwnedBusinessEntityID = " & iIdEmpresa & " and isnull(c.BlackListStatusID, 0) <> 3 and be.IsOwned = 0 AND"
            End If
            ICLSConfiguraControl.BuscaF3(txtCCliente, 1, 0, Nothing)

            txtDescuento.Text = FormatNumber(0, decim)

            txtCodCliente.Text = ""
            ' The result comes back through the shared fields of FrmGen002_Busquedas; if no row
            ' was chosen, the name box ends up empty.
            txtCCliente.Text = Trim(FrmGen002_Busquedas.Gcodigo)
            txtNomCliente.Text = Trim(FrmGen002_Busquedas.GDescripcion)

            ' idClien gets the selected id only when a description came back; otherwise it stays
            ' "0".
            idClien = "0"
            If txtNomCliente.Text <> "" Then
                idClien = Trim(FrmGen002_Busquedas.Gidentificador)
            End If
            ' This is called whether or not a customer was found, so the list is always reloaded
            ' for the current idClien, even when it is "0".
            CargarClienLista()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
End Namespace
