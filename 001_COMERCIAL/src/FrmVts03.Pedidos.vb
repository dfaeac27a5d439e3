' Drives the order-tracking screen's handling of orders, their line items and their partial
' deliveries, with slow work moved onto BackgroundWorker components. Selecting an order fills its
' header and starts BackgroundWorker2, whose completion reloads the line items. Selecting a line
' item fills its detail fields and, if it has a customer date, starts BackgroundWorker3. That
' worker computes the quantity still to ship and loads the partial-delivery log, and its
' completion handler shows both. The flags datCargados and pnlMensaje are shared between these
' handlers: datCargados mutes the selection handlers while data is being reloaded, and pnlMensaje
' carries a status code from the worker code to the message shown when it finishes.
Imports LORLEREL.Comercial

Namespace COMERCIAL
Partial Public Class FrmVts03
    Inherits System.Windows.Forms.Form

    'Variables generales 

    'Varibales para guardar entregas parciales

    Private Sub CargarEntregasP()
        ' Loads the partial-delivery log rows for the selected line item into dttDatosEntregasP,
        ' which BackgroundWorker3_RunWorkerCompleted later binds to dgvEntregasP.
        Dim DTS As New System.Data.DataSet
        Dim dgvPedrow As Int16

        ' Cleared first so the selection handlers stay inactive while the query runs.
        datCargados = False

        Try
            ' Throws when no detail row is current, so the Catch block also covers an empty grid.
            dgvPedrow = dgvDetallesP.CurrentRow.Index

            ' The folio and movement id are concatenated straight into the WHERE clause, so both
            ' cells must hold numeric text.
            DTS = ICLSDevuelveDts.DevuelveDTS("CANTIDAD, FECHANUE, OBSERVA, fechar, cantidadr, ident, FPEDIDO, IDMOV, NOMBREC, IDDOC, CODIGOC, FECHAANT, LOGACT, PRECIOANT, PRECIONVO, embarque",
             "LOG_ENTREGAS_PARCIALES", "WHERE FPEDIDO = " & Trim(dgvDetallesP.Item(dgvDetallesP.Columns("folioD").Index, dgvPedrow).Value) & " AND IDMOV = " & Trim(dgvDetallesP.Item(dgvDetallesP.Columns("CIDMOVIM01").Index, dgvPedrow).Value), 0)

            dttDatosEntregasP = DTS.Tables(0)

            datCargados = True

        Catch ex As Exception
            dttDatosEntregasP = Nothing
            ' datCargados is restored even on failure, so the selection handlers keep working
            ' after an error; the Nothing table makes the completion handler skip column setup.
            datCargados = True
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Resets the detail area for the newly selected order, shows its header and hands off to
    ''' BackgroundWorker2 with the form locked.
    ''' </summary>
    Private Sub dgvPedidos_SelectionChanged(sender As Object, e As EventArgs) Handles dgvPedidos.SelectionChanged
        Dim dgvPedrow As Int16

        If datCargados <> False Then
            ' Muting further selection events here stops dgvDetallesP_SelectionChanged from
            ' reacting while the line items are reloaded; this handler does not set the flag back
            ' itself.
            datCargados = False
            pnlMensaje = 0

            pnlDPartida.Enabled = False 'False mientras se solucionan los bloqueos
            tstGuardarCambiosP.Enabled = True
            tstEntregasP.Enabled = False
            txtDCantPar.Text = ""
            txtDCantSur.Text = ""

            ' Passing empty values clears the detail fields: an empty movement id clears the
            ' customer date and sets porcentaje to 0.
            Call MostrarDatosDetalle("", "", "", "", 0, "")
            dgvPedrow = dgvPedidos.CurrentRow.Index
            Call MostrarDatosPedido(Trim(dgvPedidos.Item(dgvPedidos.Columns("CFECHA").Index, dgvPedrow).Value),
                                    Trim(dgvPedidos.Item(dgvPedidos.Columns("CCODIGOC01").Index, dgvPedrow).Value),
                                    Trim(dgvPedidos.Item(dgvPedidos.Columns("nombreP").Index, dgvPedrow).Value),
                                    Trim(dgvPedidos.Item(dgvPedidos.Columns("CTEXTOEX01").Index, dgvPedrow).Value),
                                    Trim(dgvPedidos.Item(dgvPedidos.Columns("COBSERVA01").Index, dgvPedrow).Value),
                                    Trim(dgvPedidos.Item(dgvPedidos.Columns("folioP").Index, dgvPedrow).Value))

            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo", 0)
            Call ICLSLlenaControl.BloqueaControl(Me, True)
            ' The form stays locked until BackgroundWorker2_RunWorkerCompleted unlocks it.
            BackgroundWorker2.RunWorkerAsync()
        End If

    End Sub
    ''' <summary>
    ''' Fills the order header boxes and looks up the order's status key through its seguimiento row
    ''' for document type 10.
    ''' </summary>
    Private Sub MostrarDatosPedido(ByVal fecha As String, ByVal fCliente As String, ByVal Cliente As String,
                                   ByVal pCliente As String, ByVal observa As String, ByVal pedido As String)
        Try
            txtPFecha.Text = fecha
            txtPFCliente.Text = fCliente
            txtPCliente.Text = Cliente
            txtPPCliente.Text = pCliente
            txtPObserva.Text = observa
            lblEstado.Text = Trim(ICLSDevuelveDts.DevuelveValor("TC.Clave", "tblconceptostk TC inner join seguimiento S on TC.ident = S.estado", "WHERE S.cFolio = " & pedido & " and TC.ctipodoc = 10", "S"))
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub dgvDetallesP_SelectionChanged(sender As Object, e As EventArgs) Handles dgvDetallesP.SelectionChanged
        Dim dgvPedrow As Int16

        If datCargados <> False Then
            pnlMensaje = 0

            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo", 2)
            Call ICLSLlenaControl.BloqueaControl(Me, True)

            ' pnlMensaje is reset just before this call so that MostrarDatosDetalle can raise it
            ' to 1 when the customer date is missing.
            dgvPedrow = dgvDetallesP.CurrentRow.Index
            Call MostrarDatosDetalle(Trim(dgvDetallesP.Item(dgvDetallesP.Columns("fechaD").Index, dgvPedrow).Value),
                                     Trim(dgvDetallesP.Item(dgvDetallesP.Columns("OBSERVAPARTIDA").Index, dgvPedrow).Value),
                                     Trim(dgvDetallesP.Item(dgvDetallesP.Columns("PRECIO").Index, dgvPedrow).Value),
                                     Trim(dgvDetallesP.Item(dgvDetallesP.Columns("CIDMOVIM01").Index, dgvPedrow).Value),
                                     Trim(dgvDetallesP.Item(dgvDetallesP.Columns("porcentaje").Index, dgvPedrow).Value),
                                     Trim(dgvDetallesP.Item(dgvDetallesP.Columns("unidadmedida").Index, dgvPedrow).Value))

            ' The quantity check and log load run only when the line item has a valid customer
            ' date; otherwise the form is simply unlocked and the warning stays visible.
            If pnlMensaje = 0 Then
                BackgroundWorker3.RunWorkerAsync()
            Else
                Call ICLSLlenaControl.BloqueaControl(Me, False)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Shows one line item's details and decides from its customer date whether the edit panel and
    ''' partial-delivery buttons are enabled; it also stores idMovimG and porcentaje for saving
    ''' partial deliveries.
    ''' </summary>
    Private Sub MostrarDatosDetalle(ByVal fechaE As String, ByVal obsPartida As String, ByVal precio As String, ByVal idMovim As String, ByVal porcent As Decimal, ByVal unidadMedida As String)
        Dim fechaCliente As String

        Try
            txtUMedida1.Text = unidadMedida
            txtUMedida2.Text = unidadMedida
            ' A date cell holding only the midnight time text is treated as having no delivery
            ' date, so the box is left empty.
            fechaE = IIf(fechaE = "12:00:00 a.m.", "", fechaE)
            txtDFechaEnt.Text = fechaE
            dtpDFechaEN.Text = fechaE
            txtDObserva.Text = obsPartida
            ' An empty price becomes "0" because FormatCurrency cannot format an empty string;
            ' decim sets the number of decimals shown.
            precio = IIf(precio = "", "0", precio)
            txtDPrecio.Text = FormatCurrency(precio, decim)
            If idMovim <> "" Then
                fechaCliente = Trim(ICLSDevuelveDts.DevuelveValor("CFECHAEX01", "FECHA_CLIENTE", "WHERE CIDMOVIM01 = " & idMovim, "S"))
                ' Both a NULL result and the date 30/12/1899 count as a missing customer date,
                ' which blocks editing and leaves pnlMensaje at 1.
                If fechaCliente <> "NULL" And Mid(fechaCliente, 1, 10) <> "30/12/1899" Then
                    txtDFechaCli.Text = CDate(fechaCliente).Date
                    dtpDFechaCliN.Text = txtDFechaCli.Text
                    pnlDPartida.Enabled = True
                    tstGuardarCambiosP.Enabled = True
                    tstEntregasP.Enabled = True
                Else
                    pnlMensaje = 1
                    Me.ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "No existe la fecha del cliente, favor de verificarlo", 3)
                    pnlDPartida.Enabled = False 'False mientras se solucionan los bloqueos
                    tstGuardarCambiosP.Enabled = False
                    tstEntregasP.Enabled = False
                End If
            Else
                txtDFechaCli.Text = ""
            End If

            'Para guardar entregas parciales
            idMovimG = idMovim
            ' The grid holds a whole percentage, so 15 is stored as 0.15.
            porcentaje = porcent / 100 'Modificar el valor en el form "frm_vts03_EntregasPendientes.vb"
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Works out how much of the selected line item is still to be shipped, formats it with three
    ''' decimals into STRUNIDADTOTAL and sets pnlMensaje to 3 or 4 when nothing remains.
    ''' </summary>
    Private Sub VerificarPSurtir()
        Dim dgvPedrow As Int16
        Dim idMov As String, totalSurtido As String
        Dim traxGuardados As String
        Dim pTotal As String
        Dim pEntero As Integer
        Dim pDecimal As Double
        Dim pMilesimas As Integer
        Dim pconvert As String
        Dim pstringD As String
        Dim idMP As String
        Dim unidadDoc As String = ""
        Dim unidadConfig As String = ""
        Dim idPedido As String = ""
        Dim setPedido As String = ""


        Try

            dgvPedrow = dgvDetallesP.CurrentRow.Index
            idMP = Trim(dgvDetallesP.Item(dgvDetallesP.Columns("CIDMOVIM01").Index, dgvPedrow).Value)
            unidadDoc = Trim(dgvDetallesP.Item(dgvDetallesP.Columns("unidD").Index, dgvPedrow).Value)
            unidadConfig = Trim(dgvDetallesP.Item(dgvDetallesP.Columns("CUNIDADE03").Index, dgvPedrow).Value)
            idMov = Trim(dgvDetallesP.Item(dgvDetallesP.Columns("CIDMOVIM01").Index, dgvPedrow).Value)
            idPedido = Trim(dgvDetallesP.Item(dgvDetallesP.Columns("folioD").Index, dgvPedrow).Value)

            ' When the document quantity (unidD) and the CUNIDADE03 quantity differ, the units of
            ' related documents with concept 1027 that are not cancelled are added to CUNIDADE03;
            ' a NULL sum counts as 0.
            If unidadDoc <> unidadConfig Then
                setPedido = ""
                setPedido = ICLSDevuelveDts.DevuelveValor("SUM(M10.CUNIDADES)", "MGW10008 M8, MGW10010 M10", "WHERE M10.CIDDOCUM01 = M8.CIDDOCUM01 AND M8.CCANCELADO = 0 AND M8.CIDCONCE01 = 1027 AND M10.CIDDOCUM02 = 3 AND M10.CIDMOVTO02 = " & idMov, "S")

                If setPedido = "" Or setPedido = "NULL" Then setPedido = "0"
                unidadConfig = CDbl(unidadConfig) + CDbl(setPedido)
            End If

            totalSurtido = ""

            ' A total of zero or less means nothing is pending: shipped is set to "0" and code 3
            ' reports the line as fully supplied.
            If CDbl(unidadConfig) <= 0 Then
                totalSurtido = "0"
                pnlMensaje = 3
            Else
                traxGuardados = ""
                ' Otherwise the quantity already shipped is the sum of MOV_EMBARQUE rows for this
                ' order and origin movement.
                traxGuardados = ICLSDevuelveDts.DevuelveValor("SUM(MOV_EMBARQUE.CANTIDAD)", "MOV_EMBARQUE", "WHERE MOV_EMBARQUE.PEDIDO = " & idPedido & " AND MOV_EMBARQUE.MOVORIGEN = " & idMP, "S")

                If traxGuardados = "" Or traxGuardados = "NULL" Then
                    traxGuardados = "0"
                End If
                totalSurtido = traxGuardados

            End If

            pTotal = ""
            ' The comparison uses the adjusted unidadConfig text. With a document quantity of 10,
            ' an adjusted total of 12 and nothing shipped, pending is 12 - 0 = 12; if the two are
            ' equal or something was shipped, pending is 10 minus the shipped amount.
            If unidadDoc <> unidadConfig And totalSurtido = "0" Then
                pTotal = CDbl(unidadConfig) - CDbl(totalSurtido)
            Else
                pTotal = CDbl(unidadDoc) - CDbl(totalSurtido) 'Diferencia de la cantidad a surtir menos lo que ya se guardo anteriormente
            End If

            ' Code 4 overrides code 3, so a non-positive total with a different document quantity
            ' is reported as fully shipped.
            If CDbl(pTotal) <= 0 Then
                pnlMensaje = 4
            End If

            pEntero = Fix(pTotal) 'Toma la parte entera
            pDecimal = pTotal 'Toma el total con decimales
            ' The fraction is turned into thousandths and rounded when stored in an Integer: 12.5
            ' gives 500, and 3.05 gives 49.99... which rounds to 50.
            pMilesimas = Math.Abs(pDecimal - pEntero) * 1000 'Convierte los decimales en numeros para sumar al entero
            pstringD = CStr(pMilesimas) 'Llena un String con numeros decimales (los de arriba)
            ' The thousandths are left-padded to three digits (7 becomes "007", 50 becomes "050").
            ' The sign comes from the full value, so -0.5 becomes "-0.500" even though its integer
            ' part is 0.
            pconvert = "" 'Limpia la variable

            'Inicio - Determina si los decimales tienen 3 digitos caso contrario llena con ceros
            If pstringD.Length = 1 Then
                pconvert = "00" & pstringD
            Else
                If pstringD.Length = 2 And CDbl(pstringD) <> 0 Then
                    pconvert = "0" & pstringD
                Else
                    pconvert = pstringD
                End If
            End If
            'Final - Determina si los decimales tienen 3 digitos caso contrario llena con ceros

            STRUNIDADTOTAL = If(pDecimal < 0, "-", "") & Math.Abs(pEntero) & "." & pconvert

        Catch ex As Exception
            ' On any conversion or query error, the pending quantity shows as zero and code 1
            ' produces no completion message.
            STRUNIDADTOTAL = "0.000"
            pnlMensaje = 1
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub tstGuardarCambiosP_Click(sender As Object, e As EventArgs) Handles tstGuardarCambiosP.Click

        ' Saving starts only when the order grid has rows, and the form stays locked while
        ' BackgroundWorker4 runs.
        If dgvPedidos.RowCount > 0 Then 'VERIFICA EXISTENCIA DE PEDIDOS
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo", 2)
            Call ICLSLlenaControl.BloqueaControl(Me, True)
            BackgroundWorker4.RunWorkerAsync()
        End If

    End Sub

    Private Sub txtDCantPar_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDCantPar.KeyPress
        ' Keystroke filtering is delegated to ICLSLlenaControl.numeros, with the allowed decimals
        ' taken from OdbConnection.iDecimalesUnidades.
        ICLSLlenaControl.numeros(e, txtDCantPar, 3, OdbConnection.iDecimalesUnidades)
    End Sub
    Private Sub txtDCantPar_TextChanged(sender As Object, e As EventArgs) Handles txtDCantPar.TextChanged
        Me.ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 3)
        ' An empty box or a lone "." is skipped because CDec cannot parse it.
        If (txtDCantPar.Text <> "" And txtDCantPar.Text <> ".") Then
            ' An empty delivery-date box means no line item is loaded, so the typed amount is
            ' discarded. Clearing the text raises this event again, and the empty text is then
            ' skipped.
            If txtDFechaEnt.Text <> "" Then
                Dim cantPendiente As Decimal
                Dim cantParcial As Decimal

                cantPendiente = CDec(txtDCantSur.Text)
                cantParcial = CDec(txtDCantPar.Text)

                ' Compared against the pending amount shown by BackgroundWorker3; with 5.000
                ' pending, typing 6 selects the text and warns but does not revert it.
                If cantParcial > cantPendiente Then
                    txtDCantPar.SelectAll()
                    Me.ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "La cantidad parcial no puede ser mayor a la cantidad pendiente por surtir", 4)
                    txtDCantPar.Focus()
                End If
            Else
                txtDCantPar.Text = ""
                Me.ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Favor de seleccionar alguno de los Detalles del Pedido del cual desea crear entregas parciales", 2)
            End If
        End If
    End Sub

#Region "BackgroundWorkers axesiva"
    'El BackgroundWorker1 se usa para cargar Pedidos con los surtimientos no completados
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' pnlMensaje is reset before CargarDatos runs on the worker thread; the completion handler
        ' shows its message only if the code has become 5.
        pnlMensaje = 0
        CargarDatos()
    End Sub
    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ' CargarPedidos runs on the UI thread after the background load finishes.
        CargarPedidos()
        If pnlMensaje = 5 Then
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Proceso terminado... Puede continuar", 0)
        End If
        Call ICLSLlenaControl.BloqueaControl(Me, False)
    End Sub

    'Background para cargar Partidas de un pedido don 1 millon de rows
    Private Sub BackgroundWorker2_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        ' The pause is the only background work; the line items are loaded by CargarDetalles in
        ' the completion handler on the UI thread, so the lock lasts at least half a second.
        Threading.Thread.Sleep(500)
    End Sub
    Private Sub BackgroundWorker2_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        CargarDetalles()
        If pnlMensaje = 3 Then
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Proceso terminado... Puede continuar", 1)
        End If
        Call ICLSLlenaControl.BloqueaControl(Me, False)
    End Sub

    'BackgroundWorker3 para cargar control
    Private Sub BackgroundWorker3_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker3.DoWork
        ' VerificarPSurtir runs first so that STRUNIDADTOTAL and pnlMensaje are ready for the
        ' completion handler, together with the log table loaded by CargarEntregasP.
        VerificarPSurtir()
        CargarEntregasP()
    End Sub
    Private Sub BackgroundWorker3_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker3.RunWorkerCompleted
        Dim r As Integer
        Dim rMax As Integer
        Dim embarcada As Boolean

        ' Shows the pending quantity computed by VerificarPSurtir, which is "0.000" after an
        ' error.
        txtDCantSur.Text = STRUNIDADTOTAL
        'Configuración del dgvEntregasP 
        dgvEntregasP.DataSource = dttDatosEntregasP
        ' The columns exist only when the log query succeeded; after a failure the grid is bound
        ' to Nothing and this setup is skipped.
        If dgvEntregasP.Columns.Contains("ident") Then
        dgvEntregasP.Columns("ident").Visible = False
        dgvEntregasP.Columns("FPEDIDO").Visible = False
        dgvEntregasP.Columns("IDMOV").Visible = True
        dgvEntregasP.Columns("NOMBREC").Visible = True
        dgvEntregasP.Columns("IDDOC").Visible = False
        dgvEntregasP.Columns("CODIGOC").Visible = False
        dgvEntregasP.Columns("FECHAANT").Visible = False
        dgvEntregasP.Columns("LOGACT").Visible = False
        dgvEntregasP.Columns("PRECIOANT").Visible = False
        dgvEntregasP.Columns("PRECIONVO").Visible = False
        dgvEntregasP.Columns("embarque").Visible = False
        End If

        rMax = dgvEntregasP.Rows.Count - 1
        r = 0
        ' rMax is the row count minus one and the loop runs while r < rMax, so with three rows
        ' only rows 0 and 1 are checked; a row is painted green when its embarque value is 1.
        While (r < rMax)
            'Colorear si deshabilitado embarques adicionales
            embarcada = dgvEntregasP.Item("embarque", r).Value = 1
            If (embarcada = True) Then
                With dgvEntregasP.Rows(r)
                    .DefaultCellStyle.BackColor = Color.PaleGreen
                End With
            End If
            r = r + 1
        End While


        ' Codes 3 and 4 come from VerificarPSurtir and 0 means no problem; any other code, such as
        ' 1 after an error, leaves the current message unchanged.
        Select Case pnlMensaje
            Case 3
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "La partida ya está surtida totalmente", 3)
            Case 4
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "La partida ya está embarcada en su totalidad", 3)
            Case 0
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Proceso terminado... Puede continuar", 2)
        End Select
        Call ICLSLlenaControl.BloqueaControl(Me, False)

    End Sub
#End Region

End Class
End Namespace
