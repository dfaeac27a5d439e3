' Loads one purchase order from the shared table dtPedido into the form. The header, totals and
' status label come from row 0, and the detail grid gets one line per table row. After filling,
' llenar looks up a tracking state by folio and a client status through ICLSdevuelveDts, and warns
' when the client status is zero. btnRef_Click centres the references panel with ubicaPanel and
' locks the rest of the form with EstadoGrp(False).
Imports System.Data.OleDb
Imports System.Data.Odbc
Namespace COMERCIAL
Partial Public Class FrmCmp01

    ''' <summary>
    ''' Fills the header from row 0. The grid is filled from every row whenever the table has at
    ''' least one row. With no rows, only limpiar runs.
    ''' </summary>
    Private Sub llenar()
        ' limpiar runs before the row check, so the form is reset even when dtPedido has no rows.
        limpiar()
        If dtPedido.Rows.Count > 0 Then

            ' Header fields read column positions 0 to 25 of row 0, and grid cells read positions
            ' 28 to 41 of each row, so the column order of dtPedido must not change.
            TxtCodigo.Text = dtPedido.Rows(0).Item(0).ToString.Trim
            TxtNombre.Text = dtPedido.Rows(0).Item(1).ToString.Trim
            txtMoneda.Text = dtPedido.Rows(0).Item(2).ToString.Trim
            ' The exchange rate uses OdbConnection.iDecimalesTipoCambio decimals, while the other
            ' amounts use iDecimalesUnidades.
            txtTipo.Text = FormatNumber(dtPedido.Rows(0).Item(3).ToString.Trim, OdbConnection.iDecimalesTipoCambio, TriState.True, TriState.True, TriState.True)
            dtpFechaPed.Value = dtPedido.Rows(0).Item(4).ToString.Trim
            dtpfechaVen.Value = dtPedido.Rows(0).Item(5).ToString.Trim
            dtpFechaEnt.Value = dtPedido.Rows(0).Item(6).ToString.Trim
            Txtserie.Text = dtPedido.Rows(0).Item(7).ToString.Trim
            ' dIdPedido takes column 24, out of sequence with the visible fields around it.
            dIdPedido = dtPedido.Rows(0).Item(24).ToString.Trim
            txtobserv.Text = dtPedido.Rows(0).Item(8).ToString.Trim
            txtRef.Text = dtPedido.Rows(0).Item(9).ToString.Trim
            txtExt1.Text = dtPedido.Rows(0).Item(18).ToString.Trim
            txtExt2.Text = dtPedido.Rows(0).Item(19).ToString.Trim
            txtExt3.Text = dtPedido.Rows(0).Item(20).ToString.Trim
            txtImp1.Text = dtPedido.Rows(0).Item(21).ToString.Trim
            txtImp2.Text = dtPedido.Rows(0).Item(22).ToString.Trim
            txtImp3.Text = dtPedido.Rows(0).Item(23).ToString.Trim
            ' The observations, reference, extra texts and extra amounts are trimmed and joined. The
            ' references icon shows if any one of them is non-blank, and stays hidden only when all
            ' eight are empty.
            Dim sCadRef As String = dtPedido.Rows(0).Item(8).ToString.Trim & dtPedido.Rows(0).Item(9).ToString.Trim & dtPedido.Rows(0).Item(18).ToString.Trim _
            & dtPedido.Rows(0).Item(19).ToString.Trim & dtPedido.Rows(0).Item(20).ToString.Trim & dtPedido.Rows(0).Item(21).ToString.Trim & dtPedido.Rows(0).Item(22).ToString.Trim _
            & dtPedido.Rows(0).Item(23).ToString.Trim
            If sCadRef <> "" Then picRef.Visible = True Else picRef.Visible = False
            txtSub.Text = FormatNumber(dtPedido.Rows(0).Item(10).ToString.Trim, iDecimalesUnidades, TriState.True, TriState.True, TriState.True)
            txtIva.Text = FormatNumber(dtPedido.Rows(0).Item(11).ToString.Trim, iDecimalesUnidades, TriState.UseDefault, TriState.UseDefault, TriState.True)
            txtTotal.Text = FormatNumber(dtPedido.Rows(0).Item(12).ToString.Trim, iDecimalesUnidades, TriState.True, TriState.True, TriState.True)
            ' The discount passes TriState.False for digit grouping, so 1234.5 with two decimals
            ' shows as "1234.50", while the total above shows "1,234.50" in an en-US style
            ' culture.
            txtDesc.Text = FormatNumber(dtPedido.Rows(0).Item(25).ToString.Trim, iDecimalesUnidades, TriState.True, TriState.True, TriState.False)
            lblEstado.Visible = True
            ' A value of "1" in column 13 starts the label with "Impreso/", and the fulfilment
            ' text below is appended to it, giving for example "Impreso/Surtido".
            If dtPedido.Rows(0).Item(13).ToString.Trim = "1" Then lblEstado.Text = "Impreso/" Else lblEstado.Text = ""

            Dim IctaClienteOdbc As String = dtPedido.Rows(0).Item(16)
            Dim sNombreOdbc As String = dtPedido.Rows(0).Item(1)
            ' Zero means "Sin Surtir". For example, 100 - 100 gives 0. Otherwise the pending units
            ' decide: 0 gives "Surtido", and any other value gives "Parcialmente Surtido".
            Dim dDiferenciaNeto As Double = CDbl(dtPedido.Rows(0).Item(14)) - CDbl(dtPedido.Rows(0).Item(15))

            ' A cancel flag of 1 in column 17 replaces the whole label, dropping any "Impreso/"
            ' prefix. CDbl raises InvalidCastException on DBNull, so columns 14, 15 and 17 must
            ' hold numbers.
            If CDbl(dtPedido.Rows(0).Item(17)) = 1 Then
                lblEstado.Text = "Documento Cancelado"
            Else
                If dDiferenciaNeto = 0 Then
                    lblEstado.Text += "Sin Surtir"
                Else
                    ' Example: 100 in column 14 and 40 in column 15 give a difference of 60, and
                    ' 40 is not zero, so the label reads "Parcialmente Surtido". With 0 in column
                    ' 15 it reads "Surtido".
                    If CDbl(dtPedido.Rows(0).Item(15)) = 0 Then
                        lblEstado.Text += "Surtido"
                    Else
                        lblEstado.Text += "Parcialmente Surtido"
                    End If
                End If
            End If

            ' Column 14 is shown as the total units, with decCantidad decimals and no leading-zero
            ' digit forced.
            txtTotalProd.Text = FormatNumber(dtPedido.Rows(0).Item(14), decCantidad, TriState.False, TriState.True, TriState.UseDefault)

            If dtPedido.Rows.Count > 0 Then
                ' Rows.Add(count) appends that many blank rows at once. The loop writes from index
                ' 0, so it fills exactly those rows only if the grid was empty beforehand.
                DgvCompras.Rows.Add(dtPedido.Rows.Count)
                For i As Integer = 0 To dtPedido.Rows.Count - 1
                    DgvCompras.Item(Ccodigo.Index, i).Value = dtPedido.Rows(i).Item(28).ToString.Trim
                    DgvCompras.Item(Cnombre.Index, i).Value = dtPedido.Rows(i).Item(29).ToString.Trim
                    DgvCompras.Item(Ccantidad.Index, i).Value = FormatNumber(dtPedido.Rows(i).Item(30).ToString.Trim, iDecimalesUnidades, TriState.UseDefault, TriState.True, TriState.False)
                    DgvCompras.Item(Cprecio.Index, i).Value = FormatNumber(dtPedido.Rows(i).Item(31).ToString.Trim, iDecimalesUnidades, TriState.False, TriState.UseDefault, TriState.True)
                    DgvCompras.Item(Calmacen.Index, i).Value = dtPedido.Rows(i).Item(32).ToString.Trim
                    DgvCompras.Item(Cunidad.Index, i).Value = dtPedido.Rows(i).Item(33).ToString.Trim
                    DgvCompras.Item(Cneto.Index, i).Value = FormatNumber((dtPedido.Rows(i).Item(34).ToString.Trim), iDecimalesUnidades, TriState.UseDefault, TriState.False, TriState.UseDefault)
                    DgvCompras.Item(CIva.Index, i).Value = FormatNumber((dtPedido.Rows(i).Item(35).ToString.Trim), iDecimalesUnidades, TriState.True, TriState.UseDefault, TriState.False)
                    DgvCompras.Item(Ctotal.Index, i).Value = FormatNumber(dtPedido.Rows(i).Item(36).ToString.Trim, iDecimalesUnidades, TriState.False, TriState.True, TriState.True)
                    Dim sFecha As String = dtPedido.Rows(i).Item(2).ToString.Trim
                    DgvCompras.Item(CidMov.Index, i).Value = dtPedido.Rows(i).Item(37).ToString.Trim
                    ' FormatDateTime with vbShortDate gives the current culture's short date. A
                    ' blank or unparseable column 38 raises InvalidCastException during the
                    ' conversion.
                    DgvCompras.Item(Cfechaext.Index, i).Value = FormatDateTime(dtPedido.Rows(i).Item(38).ToString.Trim, vbShortDate)
                    DgvCompras.Item(Cobserv.Index, i).Value = dtPedido.Rows(i).Item(39).ToString.Trim
                    DgvCompras.Item(Cdescuento2.Index, i).Value = FormatNumber(dtPedido.Rows(i).Item(40).ToString.Trim, iDecimalesUnidades, TriState.False, TriState.False, TriState.True)
                    ' The second discount is shown as a percentage by appending "%", so 5 with two
                    ' decimals gives "5.00%".
                    DgvCompras.Item(Cdescuento1.Index, i).Value = FormatNumber(dtPedido.Rows(i).Item(41).ToString.Trim, iDecimalesUnidades, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault) & "%"
                Next
            Else
                DgvCompras.Rows.Add()
                btnGrid.Visible = dtPedido.Rows.Count
            End If

            ' The row count converts to Boolean, so any nonzero count enables the pickers, and
            ' inside this branch the count is at least one.
            dtpfechaVen.Enabled = dtPedido.Rows.Count
            dtpFechaEnt.Enabled = dtPedido.Rows.Count

            ' The folio text goes through Val, which yields 0 for non-numeric text. The comparison
            ' with "NULL" below separates a found tracking state from a missing one.
            Estado = ICLSdevuelveDts.DevuelveValor("Estado", "Seguimiento", "WHERE Cfolio=" & Val(txtFolio.Text), "S")
            If Estado <> "NULL" Then
                If Estado < 5 Then
                ElseIf Estado = 5 Or Estado = 6 Then
                ElseIf Estado > 9 Then
                End If
                ' The state number selects its label among the tblconceptostk rows with
                ' ctipodoc=10.
                LblEdo.Text = ICLSdevuelveDts.DevuelveValor("Clave", "tblconceptostk", "WHERE Ident=" & Estado & " AND ctipodoc=10", "S").Trim
            Else
                ' With no tracking row, the order shows "Sin liberar", Estado is reset to 0, and
                ' one more blank grid line is added after the filled lines.
                LblEdo.Text = "Sin liberar"
                Estado = 0
                DgvCompras.Focus()
                DgvCompras.Rows.Add()
            End If
            btnGrid.Visible = False

            grbDetalle.Enabled = dtPedido.Rows.Count
            Dim scStatus As String = Nothing
            ' The client status is read from mgw10002 when sTipoSistema is "AdminPAQ", otherwise
            ' from admClientes. Single quotes in the code are doubled so the SQL literal stays
            ' intact.
            If sTipoSistema = "AdminPAQ" Then scStatus = ICLSdevuelveDts.DevuelveValor("Cestatus", "mgw10002", "WHERE Ccodigoc01='" & TxtCodigo.Text.Replace("'", "''") & "'", "S").Trim Else scStatus = ICLSdevuelveDts.DevuelveValor("CESTATUS", "admClientes", "WHERE CCODIGOCLIENTE='" & TxtCodigo.Text.Replace("'", "''") & "'", "S").Trim
            ' A status of 0 means the client is deactivated. The warning goes to LblInfo through
            ' picMensajes, and focus moves there.
            If scStatus = 0 Then
                ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "El cliente esta dado de baja... favor de consultar al administrador de sistemas")
                picMensajes.Focus()
            End If
        End If
    End Sub


    Private Sub btnRef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRef.Click
        ' Clears any earlier message before the panel opens.
        ICLSLlenaControl.Mensaje(LblInfo, picMensajes, "")
        ubicaPanel(pnlRef)
        pnlRef.Visible = True
        ' Disables the option, message, header, detail and totals containers, so only the
        ' references panel takes input.
        EstadoGrp(False)
    End Sub

    ''' <summary>
    ''' Centres pnlDatos on the form using half the size difference. For example, a form of 800x600
    ''' and a panel of 400x200 give location (200, 200). The Double offsets convert to Integer for
    ''' Point with banker's rounding.
    ''' </summary>
    Private Sub ubicaPanel(ByRef pnlDatos As Panel)
        Dim dX As Double
        Dim dY As Double

        dX = (Me.Width - pnlDatos.Width) / 2
        dY = (Me.Height - pnlDatos.Height) / 2

        pnlDatos.Location = New Point(dX, dY)
    End Sub

    ''' <summary>
    ''' Switches the same five containers together, so passing True restores everything that
    ''' btnRef_Click disabled.
    ''' </summary>
    Private Sub EstadoGrp(ByVal estado As Boolean)
        pnlOpciones.Enabled = estado
        pnlMsg.Enabled = estado
        grbEncabezado.Enabled = estado
        grbDetalle.Enabled = estado
        pnlTotales.Enabled = estado
    End Sub

End Class
End Namespace
