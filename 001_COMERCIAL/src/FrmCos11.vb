' Shows a saved expense-distribution folio from tblDistribucion and lets the user delete it. A
' folio is picked through the search dialog in buscarFolio, whose result fills the folio box and
' date and then triggers llenar_Prorrateo, which rebuilds the grid with a yellow header per
' service, its detail rows and a yellow subtotal row. The delete button walks that grid, reverts
' each movement's entry cost through the SDK and removes its cost record, then deletes the folio
' only if no SDK call failed. Every query switches between the AdminPAQ tables and the adm tables
' according to OdbConnection.sTipoSistema.
Namespace COMERCIAL
Public Class FrmCos11

    Dim iclsConfiguraControl As New CLSConfiguraControl
    Dim iCLSLlenaControl As New CLSLlenaControl
    Dim iCLSdevuelveDts As New CLSdevuelveDts
    Dim iclsFuncionesSDK As New ClsFuncionesSDK
    Dim iClsManttoTablas As New ClsManttoTablas

    Private Sub FrmCos11_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            iclsConfiguraControl.InicializaForm(Me, "Factor distribución de Gastos")
            Me.BackColor = System.Drawing.SystemColors.Control
            iCLSLlenaControl.Mensaje(LblInfo, PicMsg, "", 0)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub txtFolio_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFolio.Click
        ' Clicking opens the search only while the box is empty, so clicking into a folio already
        ' shown does not reopen it.
        If txtFolio.Text = "" Then
            buscarFolio()
        End If
    End Sub


    Private Sub txtFolio_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFolio.KeyUp
        ' Only key codes from D0 through Z, which cover the digit and letter keys, open the
        ' search; Backspace, arrows and other control keys do not.
        If e.KeyValue >= Keys.D0 And e.KeyValue <= Keys.Z Then
            buscarFolio()
        End If
    End Sub


    Private Sub buscarFolio()
        Try
            Dim dtsCuentas As System.Data.DataTable
            ' Grouping by folio and fecha lists each folio once; the aliases codigo and
            ' descripcion let the dialog return the folio in GCodigo and its date in GDescripcion.
            dtsCuentas = iCLSdevuelveDts.DevuelveDTS("folio as codigo,fecha as descripcion,0 as identificador", "tblDistribucion", "group by folio,fecha", 0).Tables(0)
            ' The shared sTextoF3 holds the typed text only for the BuscaF3 call and is reset
            ' right after so it does not carry into other searches.
            OdbConnection.sTextoF3 = txtFolio.Text
            iclsConfiguraControl.BuscaF3(txtFolio, 10, 1, dtsCuentas)
            OdbConnection.sTextoF3 = ""
            ' An empty GCodigo means nothing was chosen, and the form is left as it was.
            If FrmGen002_Busquedas.GCodigo <> "" Then
                txtFolio.Text = FrmGen002_Busquedas.GCodigo.Trim
                dtpFecha.Value = FrmGen002_Busquedas.GDescripcion.Trim
                llenar_Prorrateo()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' The query has no ORDER BY, so grouping relies on rows arriving with equal idservic values
    ''' adjacent; a service split across the result gets more than one header and subtotal.
    ''' </summary>
    Private Sub llenar_Prorrateo()

        Try

            Dim dtsMovimi As DataTable
            Dim codMovimi As String
            Dim i As Integer
            Dim sumCostoMC As Double
            Dim sumCmovimm As Double
            Dim TotCostoMC As Double
            Dim TotCmovimm As Double
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' Val turns the folio text into a number, so non-numeric text queries folio 0.
                dtsMovimi = iCLSdevuelveDts.DevuelveDTS("Ordenpro,CCODIGOP01,CNOMBREP01,idservic,cantidad,costouni,costoord,factor,resultad,composic,distribu", "tblDistribucion TD inner join mgw10005 M05 on (TD.idprodu01=M05.CIDPRODU01)", "where folio=" & Val(txtFolio.Text), 0).Tables(0)
            Else
                dtsMovimi = iCLSdevuelveDts.DevuelveDTS("Ordenpro,CCODIGOPRODUCTO,CNOMBREPRODUCTO,idservic,cantidad,costouni,costoord,factor,resultad,composic,distribu", "tblDistribucion TD inner join admProductos M05 on (TD.idprodu01=M05.CIDPRODUCTO)", "where folio=" & Val(txtFolio.Text), 0).Tables(0)
            End If

            codMovimi = Nothing
            sumCostoMC = 0
            sumCmovimm = 0
            TotCostoMC = 0
            TotCmovimm = 0
            dgvProrrateo.Rows.Clear()
            For i = 0 To dtsMovimi.Rows.Count - 1
                ' A change in idservic closes the running group and opens a new one.
                If dtsMovimi(i).Item("idservic") <> codMovimi Then
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        ' The header row shows the service's own code and name, looked up
                        ' separately by its id.
                        dgvProrrateo.Rows.Add(iCLSdevuelveDts.DevuelveValor("CCODIGOP01", "mgw10005", "where CIDPRODU01=" & dtsMovimi(i).Item("idservic"), "S").Trim(), iCLSdevuelveDts.DevuelveValor("CNOMBREP01", "mgw10005", "where CIDPRODU01=" & dtsMovimi(i).Item("idservic"), "S").Trim())
                    Else
                        dgvProrrateo.Rows.Add(iCLSdevuelveDts.DevuelveValor("CCODIGOPRODUCTO", "admProductos", "where CIDPRODUCTO=" & dtsMovimi(i).Item("idservic"), "S").Trim(), iCLSdevuelveDts.DevuelveValor("CNOMBREPRODUCTO", "admProductos", "where CIDPRODUCTO=" & dtsMovimi(i).Item("idservic"), "S").Trim(), "")
                    End If

                    dgvProrrateo.Rows(dgvProrrateo.RowCount - 1).DefaultCellStyle.BackColor = Color.Yellow
                    codMovimi = dtsMovimi(i).Item("idservic")
                    ' No subtotal is written before the first header, since no group is open yet.
                    If i > 0 Then
                        ' The header was just appended, so inserting one row at RowCount-1 puts a
                        ' blank row above it, which is now at RowCount-2 and receives the previous
                        ' group's subtotals. With services A, A, B the grid ends as header A, a1,
                        ' a2, subtotal A, header B, b1, total B.
                        dgvProrrateo.Rows.Insert(dgvProrrateo.RowCount - 1, 1)
                        dgvProrrateo.Rows(dgvProrrateo.RowCount - 2).DefaultCellStyle.BackColor = Color.Yellow
                        dgvProrrateo.Item(6, dgvProrrateo.RowCount - 2).Value = FormatNumber(sumCostoMC, OdbConnection.iDecimalesUnidades, TriState.True, , TriState.True)
                        dgvProrrateo.Item(7, dgvProrrateo.RowCount - 2).Value = FormatNumber(sumCmovimm, OdbConnection.iDecimalesUnidades, TriState.True, TriState.True, TriState.True)
                        dgvProrrateo.Item(8, dgvProrrateo.RowCount - 2).Value = FormatNumber(TotCostoMC, OdbConnection.iDecimalesUnidades, TriState.True, TriState.True, TriState.False)
                        dgvProrrateo.Item(9, dgvProrrateo.RowCount - 2).Value = FormatNumber(TotCmovimm, OdbConnection.iDecimalesUnidades, TriState.True, TriState.True, TriState.True)
                    End If
                    ' Sums restart at zero so each subtotal covers only its own group.
                    sumCostoMC = 0
                    sumCmovimm = 0
                    TotCostoMC = 0
                    TotCmovimm = 0
                End If
                sumCostoMC += dtsMovimi(i).Item("factor")
                sumCmovimm += dtsMovimi(i).Item("resultad")
                TotCostoMC += dtsMovimi(i).Item("composic")
                TotCmovimm += dtsMovimi(i).Item("distribu")
                ' Grid columns 0 to 9 take Ordenpro, product code, product name, costouni,
                ' cantidad, costoord, factor, resultad, composic and distribu; idservic is not
                ' shown, and columns 6 to 9 line up with the four subtotals.
                dgvProrrateo.Rows.Add(dtsMovimi(i).Item(0), dtsMovimi(i).Item(1), dtsMovimi(i).Item(2), dtsMovimi(i).Item(5), dtsMovimi(i).Item(4), dtsMovimi(i).Item(6), dtsMovimi(i).Item(7), dtsMovimi(i).Item(8), dtsMovimi(i).Item(9), dtsMovimi(i).Item(10))
            Next
            ' The last group's subtotal is added after the loop because no later idservic change
            ' triggers it; these sums go in as raw numbers, not through FormatNumber.
            dgvProrrateo.Rows.Add("", "", "", "", "", "", sumCostoMC, sumCmovimm, TotCostoMC, TotCmovimm)
            dgvProrrateo.Rows(dgvProrrateo.RowCount - 1).DefaultCellStyle.BackColor = Color.Yellow
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub tsbGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbGuardar.Click
        Dim resp As Integer
        Try
            ' Style 36 is Yes/No with a question icon and a result of 6 means Yes; despite the
            ' button's name, this path deletes the folio.
            If MsgBox("Deseas eliminar el folio seleccionado, si eliges <<SI>> se conservaran los costos de las ordenes de producción involucradas en la colección", 36) = 6 Then
                Dim i As Integer
                Dim folioMovim As String
                Dim codigNombr As String
                For i = 0 To dgvProrrateo.RowCount - 1
                    ' Only rows with a value in cMP01 are processed; the others are skipped.
                    If dgvProrrateo.Item("cMP01", i).Value <> "" Then
                        folioMovim = Nothing
                        codigNombr = dgvProrrateo.Item("cIdMovi", i).Value
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            ' The movement id is found by matching the row's folio against the
                            ' movement's extra text, with document type 32 and the product code
                            ' from cMP02.
                            folioMovim = iCLSdevuelveDts.DevuelveValor("CIDMOVIM01", "mgw10010 M10 inner join mgw10005 M05 on M10.cidprodu01=M05.cidprodu01 ", "where M10.CTEXTOEX01='" & dgvProrrateo.Item("cFolio", i).Value & "' and CIDDOCUM02=32 and CCODIGOP01='" & dgvProrrateo.Item("cMP02", i).Value & "'", "S").Trim()
                        Else
                            folioMovim = iCLSdevuelveDts.DevuelveValor("CIDMOVIMIENTO", "admMovimientos M10 inner join admProductos M05 on M10.CIDPRODUCTO=M05.CIDPRODUCTO", "where M10.CTEXTOEXTRA1='" & dgvProrrateo.Item("cFolio", i).Value & "' and CIDDOCUMENTODE=32 and CCODIGOPRODUCTO='" & dgvProrrateo.Item("cMP02", i).Value & "'", "S").Trim()
                        End If
                        ' The SDK is opened and closed around each single call.
                        iclsFuncionesSDK.iniciaSDK()
                        resp = SDK_ADMW.fModificaCostoEntrada(folioMovim, codigNombr)
                        iclsFuncionesSDK.terminaSDK()
                        ' On success the movement's 'SA' record in tblmovcostos is removed; the
                        ' first non-zero result stops the loop, and rows handled before it keep
                        ' their changes.
                        If resp = 0 Then
                            iClsManttoTablas.operacion("DELETE FROM tblmovcostos where idmovim=" & folioMovim & " and tipo='SA'")
                        Else
                            Exit For
                        End If
                    End If
                Next
                ' resp starts at 0, so when no row qualifies the folio is still deleted.
                If resp = 0 Then
                    iClsManttoTablas.operacion("DELETE FROM tblDistribucion where folio=" & Val(txtFolio.Text))
                    MsgBox("La transación se realizo de forma exitosa")
                    dgvProrrateo.Rows.Clear()
                    txtFolio.Clear()
                    dtpFecha.Value = Now
                Else
                    ' The failing SDK code is passed on to MensajeError for display.
                    MensajeError(resp)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub tsbSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSalir.Click

        Me.Close()
        Me.Dispose()

    End Sub

    Private Sub FrmCos11_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.HandleDestroyed
    End Sub

    Private Sub btnConcepto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConcepto.Click
        ' The button opens the same search as typing or clicking in the folio box.
        buscarFolio()
    End Sub
End Class
End Namespace
