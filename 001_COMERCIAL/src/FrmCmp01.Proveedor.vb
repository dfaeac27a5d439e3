' Lets the user choose a supplier on the purchase form, either through a search dialog or by
' typing its code, and then fills in its name, currency and exchange rate. Every query branches on
' sTipoSistema: for AdminPAQ it reads the mgw tables, otherwise the adm tables with matching
' columns. Both ponProveedor and the code box's LostFocus handler finish in obtenMoneda, which
' also sets the idcliente field and turns grbDetalle on or off. Errors in each routine are shown
' in a message box and not raised further.
Namespace COMERCIAL
Partial Public Class FrmCmp01
    Inherits System.Windows.Forms.Form

#Region "Catalogo"

    Private Sub bttnCodigo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnCodigo.Click
        Call ponProveedor()
    End Sub

    ''' <summary>
    ''' The search fields, table and condition are set in the shared G values before BuscaF3 runs;
    ''' the condition keeps client types of 2 or more with status 1 and ends in AND, leaving room
    ''' for a further clause.
    ''' </summary>
    Private Sub ponProveedor()
        Try
            If sTipoSistema = "AdminPAQ" Then
                GCampo1 = "Ccodigoc01"
                GCampo2 = "Crazonso01"
                GCampo3 = "Cidclien01"

                GTabla = "mgw10002"
                GCondicion = "WHERE Ctipocli01>=2 AND Cestatus=1 AND "
            Else
                GCampo1 = "CCODIGOCLIENTE"
                GCampo2 = "CRAZONSOCIAL"
                GCampo3 = "CIDCLIENTEPROVEEDOR"

                GTabla = "admClientes"
                GCondicion = "WHERE CTIPOCLIENTE>=2 AND CESTATUS=1 AND "
            End If
            Me.IClsConfiguraControl.BuscaF3(TxtCodigo)

            ' The chosen code and description are read back from FrmGen002_Busquedas after the
            ' search returns.
            TxtCodigo.Text = FrmGen002_Busquedas.GCodigo.Trim
            TxtNombre.Text = FrmGen002_Busquedas.GDescripcion.Trim

            If TxtCodigo.Text <> "" Then
                obtenMoneda()

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub TxtCodigo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCodigo.GotFocus
        Call Me.ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "", 0)
    End Sub

    Private Sub TxtCodigo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCodigo.KeyDown
        ' A key code of 113 opens the same search as the button.
        If e.KeyCode = 113 Then Call ponProveedor()
    End Sub

    Private Sub TxtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCodigo.KeyPress
        ' Enter moves focus to the next control as Tab would.
        If e.KeyChar = ChrW(13) Then SendKeys.Send("{TAB}")

    End Sub

    ''' <summary>
    ''' Checks a typed code when focus leaves the box; single quotes are doubled so the code can sit
    ''' inside the SQL string literal.
    ''' </summary>
    Private Sub TxtCodigo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCodigo.LostFocus
        Try

            If TxtCodigo.Text <> "" Then
                Dim xMoneda As String

                If sTipoSistema = "AdminPAQ" Then
                    ' xMoneda holds the looked-up code here and serves only to test whether the
                    ' supplier exists.
                    xMoneda = Me.ICLSdevuelveDts.DevuelveValor("Ccodigoc01", "Mgw10002", "WHERE Ccodigoc01='" & TxtCodigo.Text.Replace("'", "''") & "'", "S").Trim
                Else
                    xMoneda = Me.ICLSdevuelveDts.DevuelveValor("CCODIGOCLIENTE", "admClientes", "WHERE CCODIGOCLIENTE='" & TxtCodigo.Text.Replace("'", "''") & "'", "S").Trim
                End If

                ' A result of the text NULL is treated as no matching supplier, so the name and
                ' currency are left untouched.
                If xMoneda = "NULL" Then
                    Call Me.ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "El código de proveedor no existe", 2)
                    picMensajes.Focus()
                Else
                    If sTipoSistema = "AdminPAQ" Then
                        TxtNombre.Text = Me.ICLSdevuelveDts.DevuelveValor("Crazonso01", "Mgw10002", "WHERE Ccodigoc01='" & TxtCodigo.Text.Replace("'", "''") & "'", "S")
                    Else
                        TxtNombre.Text = Me.ICLSdevuelveDts.DevuelveValor("CRAZONSOCIAL", "admClientes", "WHERE CCODIGOCLIENTE='" & TxtCodigo.Text.Replace("'", "''") & "'", "S")
                    End If

                    Call obtenMoneda()

                End If
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

#End Region

    Private Sub obtenMoneda()

        Try

            Dim Moneda As Integer
            Dim Tipo As String
            If sTipoSistema = "AdminPAQ" Then
                ' Moneda is the supplier's CIDMONEDA2; both callers reach this routine only with a
                ' non-empty code.
                Moneda = Me.ICLSdevuelveDts.DevuelveValor("CIDMONEDA2", "mgw10002", "WHERE Ccodigoc01='" & TxtCodigo.Text.Replace("'", "''") & "'", "S")
            Else

                Moneda = Me.ICLSdevuelveDts.DevuelveValor("CIDMONEDA2", "admClientes", "WHERE CCODIGOCLIENTE='" & TxtCodigo.Text.Replace("'", "''") & "'", "S")
            End If
            ' The supplier's id, by which llenarDocto reads the supplier's discount.
            Dim proveedor As DataTable = Consulta(If(sTipoSistema = "AdminPAQ", "SELECT Cidclien01 FROM Mgw10002 WHERE Ccodigoc01=?", "SELECT CIDCLIENTEPROVEEDOR FROM admClientes WHERE CCODIGOCLIENTE=?"), TxtCodigo.Text)
            ' idcliente falls back to 0 when no supplier row matches.
            idcliente = If(proveedor.Rows.Count > 0, CInt(proveedor.Rows(0)(0)), 0)

            ' For example, Moneda 2 needs today's rate: if none is stored, the supplier fields are
            ' cleared, so the currency name lookup below is skipped. Moneda 1 gives a fixed rate
            ' of 1.00 and disables grbDetalle.
            If Moneda > 1 Then
                Dim fecha As DateTime = Now
                If sTipoSistema = "AdminPAQ" Then
                    ' Only a rate stored for the current date matches, and each system gets its
                    ' own form of date literal.
                    Tipo = Me.ICLSdevuelveDts.DevuelveValor("Cimporte", "mgw10035", "WHERE cidmoneda=" & Moneda & " AND cfecha={^" & fecha.ToString("yyyy/MM/dd") & "}", "S").Trim
                Else
                    Tipo = Me.ICLSdevuelveDts.DevuelveValor("CIMPORTE", "admTiposCambio", "WHERE CIDMONEDA=" & Moneda & " AND CFECHA='" & fecha.ToString("yyyy/MM/dd") & "'", "S").Trim
                End If

                If Tipo <> "NULL" Then
                    txtTipo.Text = Tipo
                    grbDetalle.Enabled = True
                Else
                    TxtCodigo.Text = ""
                    TxtNombre.Text = ""
                    txtMoneda.Text = ""
                    txtTipo.Text = ""
                    Call Me.ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "No se ha cargado el tipo de Cambio... favor de cargar el tipo de cambio en el sistema Administrativo", 2)
                    picMensajes.Focus()

                End If

            Else
                txtTipo.Text = "1.00"
                grbDetalle.Enabled = False
            End If

            If TxtCodigo.Text <> "" Then

                If sTipoSistema = "AdminPAQ" Then
                    ' The currency name comes from joining the supplier table to the currency
                    ' table on CIDMONEDA2.
                    txtMoneda.Text = Me.ICLSdevuelveDts.DevuelveValor("Cnombrem01", "mgw10002 INNER JOIN mgw10034 ON mgw10002.cidmoneda2=mgw10034.cidmoneda", "WHERE Ccodigoc01='" & TxtCodigo.Text.Replace("'", "''") & "'", "S").Trim
                Else
                    txtMoneda.Text = Me.ICLSdevuelveDts.DevuelveValor("CNOMBREMONEDA", "admClientes INNER JOIN admMonedas ON admClientes.CIDMONEDA2=admMonedas.CIDMONEDA", "WHERE CCODIGOCLIENTE='" & TxtCodigo.Text.Replace("'", "''") & "'", "S").Trim
                End If

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
End Class
End Namespace
