' Fills the header of a postdated-invoice form from a chosen client. On load the form is set up,
' the document types are loaded into cmbTipo, nuevo is asked for a folio and the default agent is
' put in place. A client code, typed or picked from the F3 search, is resolved by obtenerCliente
' into name, RFC, currency, address and exchange rate. llenarCombo then lists that client's open
' orders. The lookup runs whenever txtCodCli loses focus, so Enter is turned into Tab to trigger
' it, and messages go to LblInfo.
Imports LORLEREL.Windows.Forms
Imports LORLEREL.Windows.Forms.cQuery

Namespace COMERCIAL
Partial Public Class FrmVts11
    Inherits System.Windows.Forms.Form


    Private Sub FrmVts11_HandleDestroyed(sender As Object, e As System.EventArgs) Handles Me.HandleDestroyed
    End Sub

    Private Sub FrmVts11_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        IClsConfiguraControl.InicializaForm(Me, "Factura Posfechada")
        Me.BackColor = SystemColors.Control

        iclsLlenaControl.Mensaje(LblInfo, PictureBox2, "", 9)

        ' The combo is bound to the concept codes and names of document type 4; nuevo reads
        ' cmbTipo.SelectedValue, so it must run after this binding.
        cmbTipo.DataSource = iCLSdevuelveDts.DevuelveDTS("Ccodigoc01,cnombrec01", "MGW10006", "WHERE ciddocum01=4", 2).Tables("Tabla")
        nuevo()
        ' The default agent is the one whose Cidagente is 0; obtenerCliente and tsbNuevo_Click put
        ' the same value back.
        txtCodAgente.Text = iCLSdevuelveDts.DevuelveValor("Ccodigoa01", "mgw10001", "WHERE Cidagente=0", "S").Trim
    End Sub

    Private Sub btnCodCli_Click(sender As System.Object, e As System.EventArgs) Handles btnCodCli.Click
        catalogoCliente()
    End Sub

    Private Sub catalogoCliente()
        Me.txtCodCli.Focus()
        ' These shared OdbConnection fields are set just before BuscaF3 so the search uses the
        ' client table, these three columns and the active-client filter; catalogoAgente and
        ' Button1_Click overwrite the same fields for their own searches.
        OdbConnection.GCampo1 = "Ccodigoc01"
        OdbConnection.GCampo2 = "Crazonso01"
        OdbConnection.GCampo3 = "CRFC"
        OdbConnection.Gtabla = "Mgw10002"
        OdbConnection.GCondicion = "WHERE Cestatus=1 AND CTIPOCLI01 <= 2 AND Ccodigoc01 <> " & Chr(39) & "(Ninguno)" & Chr(39) & " AND "
        IClsConfiguraControl.BuscaF3(txtCodCli, 14, 95, Nothing)
        ' An empty GCodigo means the search closed without a pick, and the current client stays as
        ' it was.
        If FrmGen002_Busquedas.GCodigo <> "" Then
            txtCodCli.Text = (FrmGen002_Busquedas.GCodigo).Trim
            obtenerCliente(txtCodCli.Text)
            llenarCombo()
        End If
    End Sub

    Private Sub txtCodAgente_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCodAgente.KeyDown
        If e.KeyCode = Keys.F3 Then
            catalogoAgente()
        End If
    End Sub

    Private Sub txtCodCli_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCodCli.KeyDown
        If e.KeyCode = Keys.F3 Then
            catalogoCliente()
        End If
    End Sub

    Private Sub txtCodCli_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodCli.KeyPress
        ' Turning Enter into Tab moves focus off txtCodCli, which fires LostFocus and so the
        ' client lookup.
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Runs on every focus loss, even when the code is unchanged; with an empty code obtenerCliente
    ''' does nothing, but llenarCombo still rebinds the orders list.
    ''' </summary>
    Private Sub txtCodCli_LostFocus(sender As Object, e As System.EventArgs) Handles txtCodCli.LostFocus
        obtenerCliente(txtCodCli.Text)
        llenarCombo()
    End Sub

    ''' <summary>
    ''' Strips single quotes rather than doubling them, so a code such as AB'C is looked up as ABC;
    ''' Nothing is passed back unchanged.
    ''' </summary>
    Private Function QuitarComillas(ByVal sValor As String) As String
        If sValor Is Nothing Then
            Return sValor
        End If
        Return sValor.Replace("'", "")
    End Function

    Private Sub obtenerCliente(ByRef sCodigoCliente As String)
        Dim DtsClientes As DataTable

        If sCodigoCliente = "" Then

        Else
            ' Column positions used below: 0 code, 1 name, 2 RFC, 3 the currency name reached
            ' through the join on cidmoneda2, and 4 the client's cidmoneda, which drives the
            ' exchange rate.
            DtsClientes = iCLSdevuelveDts.DevuelveDTS("Ccodigoc01,Crazonso01,CRFC,Cnombrem01,mgw10002.cidmoneda", "Mgw10002 INNER JOIN mgw10034 ON mgw10002.cidmoneda2 = mgw10034.cidmoneda", "WHERE Ccodigoc01='" & QuitarComillas(sCodigoCliente) & "' AND Cestatus=1 AND CTIPOCLI01 <= 2", 0).Tables("Tabla")
            If DtsClientes.Rows.Count > 0 Then
                TxtNombre.Text = DtsClientes(0)(1).ToString.Trim
                TxtRfc.Text = DtsClientes(0)(2).ToString.Trim
                txtMoneda.Text = DtsClientes(0)(3).ToString.Trim

                TxtDirCli.Text = iCLSdevuelveDts.DevuelveValor("ALLTRIM(CNOMBREC01) + ' ' + ALLTRIM(CNUMEROE01) + ' ' + ALLTRIM(CNUMEROI01) + ',' + ALLTRIM(CCOLONIA) + ',' + ALLTRIM(CCIUDAD) + ',' + ALLTRIM(CMUNICIPIO) + ',' + ALLTRIM(CESTADO) + ',' + ALLTRIM(CPAIS)", "mgw10002 INNER JOIN mgw10011 ON mgw10002.cidclien01 = mgw10011.cidcatal01", "WHERE Ccodigoc01='" & QuitarComillas(txtCodCli.Text) & "' AND CTIPOCAT01=1" & " AND " & "CTIPODIR01=0", "S").Trim
                ' A single Replace pass collapses each pair of commas left by empty address parts,
                ' so "A,,B" becomes "A,B", while three commas in a row become two.
                TxtDirCli.Text = TxtDirCli.Text.Replace(",,", ",")

                ' Currency id 1 gets a fixed rate of 1.00; any other id looks up the rate stored
                ' for that currency on the date in dtpFechaPed, written as a {^yyyy/MM/dd}
                ' literal.
                If DtsClientes(0)(4).ToString.Trim = "1" Then
                    txtTipoCamb.Text = "1.00"
                Else
                    Dim sTipoCambio As String
                    sTipoCambio = iCLSdevuelveDts.DevuelveValor("Cimporte", "Mgw10035", "WHERE Cidmoneda=" & DtsClientes(0)(4).ToString.Trim & " AND Cfecha={^" & dtpFechaPed.Value.ToString("yyyy/MM/dd") & "}", "S").Trim
                    ' The lookup returns the text NULL when no rate row exists; txtTipoCamb then
                    ' keeps its previous value and the user is told to enter the rate.
                    If sTipoCambio <> "NULL" Then
                        txtTipoCamb.Text = sTipoCambio
                    Else
                        iclsLlenaControl.Mensaje(LblInfo, PictureBox2, "No existe tipo de cambio... Favor de introducirlo en el sistema AdminPaq", 9)
                        LblInfo.Focus()
                    End If

                End If

                ' Loading a client resets the agent to the default, replacing any agent picked
                ' before the client.
                txtCodAgente.Text = iCLSdevuelveDts.DevuelveValor("Ccodigoa01", "Mgw10001", "WHERE Cidagente=0", "S").Trim
            Else
                ' An unknown code clears every client field, including the exchange rate, but
                ' leaves txtCodCli as typed.
                TxtNombre.Text = ""
                TxtRfc.Text = ""
                txtMoneda.Text = ""
                TxtDirCli.Text = ""
                txtTipoCamb.Text = ""
                iclsLlenaControl.Mensaje(LblInfo, PictureBox2, "Código introducido no existe", 7)
                LblInfo.Focus()
            End If
        End If
    End Sub

    Private Sub llenarCombo()
        ' Lists the folios of the client's documents with ciddocum02=2, cimporte02=1 and
        ' Cunidade01 above zero; when none match, the leftover text is cleared as well.
        CmbOrdPro.DataSource = iCLSdevuelveDts.DevuelveDTS("cfolio", "mgw10008 INNER JOIN Mgw10002 ON mgw10008.cidclien01 = mgw10002.cidclien01", "WHERE ciddocum02=2 AND mgw10008.cimporte02=1 AND ccodigoc01='" & QuitarComillas(txtCodCli.Text) & "' and Cunidade01>0", 1).Tables("Tabla")
        If CmbOrdPro.Items.Count = 0 Then
            CmbOrdPro.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Messages stay visible while LblInfo holds focus, which is why callers focus it after showing
    ''' one; leaving the label clears the text.
    ''' </summary>
    Private Sub LblInfo_LostFocus(sender As Object, e As System.EventArgs) Handles LblInfo.LostFocus
        iclsLlenaControl.Mensaje(LblInfo, PictureBox2, "", 9)
    End Sub

End Class
End Namespace
