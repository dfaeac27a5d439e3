' Lists the shipments that are ready to be invoiced or to get a delivery note, depending on the
' connection's movement type. Load picks the document type and fills the combo boxes and decimal
' settings. It then locks the form and starts a background worker that runs llenarTablas. When the
' worker completes, either the error is shown or llenarGridFactura fills the grid and unlocks the
' form. The form's shared fields (opc, dtDocumento, dtFacturas and the decimal counts) link these
' steps.
Namespace COMERCIAL
Partial Public Class FrmVts07

    Inherits System.Windows.Forms.Form

#Region "Eventos"

    Private Sub FrmVts07_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The form's name is passed as the key for the access check, before any controls are set
        ' up.
        ObtenerEstadoAcceso(Name)
        CheckForIllegalCrossThreadCalls = False

        Try

            tipoFactura = "embarques"

            ' Any movement type other than "Facturas" is treated as a delivery note. opc becomes
            ' 12 for invoices and 13 for delivery notes, and it is the document type id used to
            ' filter the concepts in cmbTipo below.
            If OdbConnection.tipoMovimiento = "Facturas" Then
                IClsConfiguraControl.InicializaForm(Me, "Elaboración de Facturas")
                tsbFactura.Text = "Facturar"
                tsbVer.Text = "Ver Facturas"
                Label1.Text = "Embarques Para Facturar"
                opc = 12
            Else

                IClsConfiguraControl.InicializaForm(Me, "Elaboración de Remisiones")
                tsbFactura.Text = "Remisión"
                tsbVer.Text = "Ver Remisiones"
                Label1.Text = "Embarques para Remisionar"
                opc = 13
            End If

            ' Only the exact string "AdminPAQ" selects the Mgw tables; any other value uses the
            ' adm tables. The adm queries alias their columns to the AdminPAQ names (Cnombrem01,
            ' Cidconce01, Ccodigoa01), so the combo bindings see the same column names with either
            ' system.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then

                Me.cmbMonedas.DataSource = Me.IClsDevuelveDts.DevuelveDTS("Cidmoneda,Cnombrem01", "Mgw10034", "", 0).Tables(0)

                Me.cmbTipo.DataSource = Me.IClsDevuelveDts.DevuelveDTS("Cnombrec01,M6.Cidconce01", "Mgw10007 as M7 INNER JOIN Mgw10006 as  M6 ON M7.Ciddocum01 = M6.Ciddocum01", "WHERE M7.Ciddocum01=" & opc, 0).Tables(0)

                cmbAgente.DataSource = Me.IClsDevuelveDts.DevuelveDTS("Cnombrea01,Ccodigoa01", "mgw10001", "", 0).Tables(0)
            Else
                Me.cmbMonedas.DataSource = Me.IClsDevuelveDts.DevuelveDTS("Cidmoneda,CNOMBREMONEDA as Cnombrem01", "admMonedas", "", 0).Tables(0)

                Me.cmbTipo.DataSource = Me.IClsDevuelveDts.DevuelveDTS("CNOMBRECONCEPTO as Cnombrec01,M6.CIDCONCEPTODOCUMENTO Cidconce01", "admDocumentosModelo as M7 INNER JOIN admConceptos as  M6 ON M7.CIDDOCUMENTODE  = M6.CIDDOCUMENTODE", "WHERE M7.CIDDOCUMENTODE=" & opc, 0).Tables(0)

                cmbAgente.DataSource = Me.IClsDevuelveDts.DevuelveDTS("CNOMBREAGENTE Cnombrea01,CCODIGOAGENTE Ccodigoa01", "admAgentes", "", 0).Tables(0)
            End If

            ' Reads the first currency in the freshly bound list. If the list is empty,
            ' SelectedValue is Nothing and CInt turns it into 0.
            idMoneda = CInt(cmbMonedas.SelectedValue)

            Panel3.Visible = False

            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' The decimal counts for quantities, prices and exchange rates come back as
                ' strings and are trimmed. With any other system type, the same three values are
                ' read from admParametros.
                decCantidad = Me.IClsDevuelveDts.DevuelveValor("Cdecimal01", "mgw10000", "", "S").Trim
                decPrecio = Me.IClsDevuelveDts.DevuelveValor("Cdecimal02", "mgw10000", "", "S").Trim
                decTipoCa = Me.IClsDevuelveDts.DevuelveValor("Cdecimal04", "mgw10000", "", "S").Trim
            Else
                decCantidad = Me.IClsDevuelveDts.DevuelveValor("CDECIMALESUNIDADES", "admParametros", "", "S").Trim
                decPrecio = Me.IClsDevuelveDts.DevuelveValor("CDECIMALESPRECIOVENTA", "admParametros", "", "S").Trim
                decTipoCa = Me.IClsDevuelveDts.DevuelveValor("CDECIMALESTIPOSCAMBIO", "admParametros", "", "S").Trim
            End If

            BackColor = System.Drawing.SystemColors.Control
            Me.IClsLlenaControl.Mensaje(Me.LblInfo, Me.PictureBox2, "Espere un momento... proceso activo", 1)
            ' The controls are locked before the worker starts, and they stay locked until the
            ' completed handler or llenarGridFactura releases them.
            Me.IClsLlenaControl.BloqueaControl(Me, True)
            Me.BackgroundWorker1.RunWorkerAsync()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the worker thread, so it only fills the two DataTables and touches no control. Both
    ''' branches alias columns to the AdminPAQ names, so dtDocumento has the same columns whichever
    ''' system is in use.
    ''' </summary>
    Private Sub llenarTablas()
        RecibeParámetros()
        Dim camposSelect, tablas, where As String

        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            camposSelect = "M8.Crazonso01,M8.Crfc,M8.Cidmoneda,M8.Cfolio,M10.Ciddocum01,M10.Cidprodu01,M10.Cidalmacen,M10.CidUnidad,M10.Cprecio,M10.Cidmovim01,M8.Cunidade01,M8.Cfecha,S.Estado "
            tablas = "Mgw10008 as M8 INNER JOIN Mgw10010 as M10 ON M8.Ciddocum01=M10.Ciddocum01 INNER JOIN Seguimiento as S ON M8.cfolio=S.cfolio"
            where = "WHERE Cidconce01=2"
            dtDocumento = IClsDevuelveDts.DevuelveDTS(camposSelect, tablas, where, 0).Tables(0)

            ' This dtFacturas is replaced by llenarGridFactura's own query before the grid reads
            ' it.
            dtFacturas = IClsDevuelveDts.DevuelveDTS("distinct(pedido)as pedido,U.Nombre,E.elaboro, 0 as estatus", "doc_embarque as E INNER JOIN Cat_Unidades as U ON E.unidad =U.unidad INNER JOIN Mov_embarque as Mov ON E.folio=mov.folio INNER JOIN Mgw10008 as M8 ON Mov.Pedido=M8.Cfolio ", " WHERE estatus=1 and mov.movfinal=0 AND M8.Ciddocum02=2", 0).Tables(0)
        Else
            camposSelect = "M8.CRAZONSOCIAL Crazonso01,M8.Crfc,M8.Cidmoneda Cidmoneda,M8.Cfolio,M10.CIDDOCUMENTO Ciddocum01,M10.CIDPRODUCTO Cidprodu01,M10.Cidalmacen,M10.CidUnidad,M10.Cprecio,M10.CIDMOVIMIENTO Cidmovim01,M8.CUNIDADESPENDIENTES Cunidade01,M8.Cfecha,S.Estado "
            tablas = "admDocumentos as M8 INNER JOIN admMovimientos as M10 ON M8.CIDDOCUMENTO=M10.CIDDOCUMENTO INNER JOIN Seguimiento as S ON M8.cfolio=S.cfolio"
            where = "WHERE CIDCONCEPTODOCUMENTO=2"
            dtDocumento = IClsDevuelveDts.DevuelveDTS(camposSelect, tablas, where, 0).Tables(0)
            dtFacturas = IClsDevuelveDts.DevuelveDTS("distinct(pedido)as pedido,U.Nombre,E.elaboro, 0 as estatus", "doc_embarque as E INNER JOIN Cat_Unidades as U ON E.unidad =U.unidad INNER JOIN Mov_embarque as Mov ON E.folio=mov.folio INNER JOIN admDocumentos as M8 ON Mov.Pedido=M8.Cfolio ", "WHERE estatus=1 and mov.movfinal=0 AND M8.CIDDOCUMENTO=2", 0).Tables(0)
        End If


    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' Any exception thrown here is not caught. It reaches RunWorkerCompleted as e.Error.
        Me.llenarTablas()
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Try
            ' On failure, the wait message is cleared with mode 4 and the form is unlocked here.
            ' This is needed because llenarGridFactura, which normally does both, is skipped.
            If e.Error IsNot Nothing Then
                Me.IClsLlenaControl.Mensaje(Me.LblInfo, Me.PictureBox2, "", 4)
                Me.IClsLlenaControl.BloqueaControl(Me, False)
                MessageBox.Show(e.Error.Message)
                Return
            End If
            Me.llenarGridFactura()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the UI thread from RunWorkerCompleted. The grid is cleared first, so each Rows.Add
    ''' lands at index i and lines up with row i of dtFacturas.
    ''' </summary>
    Private Sub llenarGridFactura()

        Me.dgvFacturasP.Rows.Clear()
        ' The fifth selected column is Mov_embarque.folio, so Item(4) fills grid column 4 with the
        ' movement's folio. The "0 estatus" column at Item(3) is not copied into the grid.
        dtFacturas = IClsDevuelveDts.DevuelveDTS("DISTINCT doc_embarque.folio,Nombre,elaboro,0 estatus,Mov_embarque.folio", "doc_embarque INNER JOIN Cat_Unidades ON doc_embarque.unidad =Cat_Unidades.unidad INNER JOIN Mov_embarque ON doc_embarque.folio=Mov_embarque.folio", "WHERE estatus=1 AND Mov_embarque.movfinal =0", 0).Tables(0)

        For i As Integer = 0 To Me.dtFacturas.Rows.Count - 1

            dgvFacturasP.Rows.Add()
            Me.dgvFacturasP.Item(0, i).Value = Me.dtFacturas(i).Item(0)
            Me.dgvFacturasP.Item(1, i).Value = Me.dtFacturas(i).Item(1)
            Me.dgvFacturasP.Item(2, i).Value = Me.dtFacturas(i).Item(2)
            ' Column 3 always starts unchecked (False), whatever the query returned.
            Me.dgvFacturasP.Item(3, i).Value = False
            Me.dgvFacturasP.Item(4, i).Value = Me.dtFacturas(i).Item(4)
        Next
        IClsLlenaControl.TrimDataGridView(Me.dgvFacturasP)

        'Mensaje
        Me.IClsLlenaControl.Mensaje(Me.LblInfo, Me.PictureBox2, "", 4)

        'Desbloquear
        Me.IClsLlenaControl.BloqueaControl(Me, False)

        ' An empty result leaves the form unlocked and shows a notice instead. Mode 3 is used for
        ' invoices and mode 2 for delivery notes.
        If Me.dgvFacturasP.RowCount = 0 Then
            If OdbConnection.tipoMovimiento = "Facturas" Then
                Me.IClsLlenaControl.Mensaje(Me.LblInfo, Me.PictureBox2, "No hay embarques para facturar", 3)
            Else
                Me.IClsLlenaControl.Mensaje(Me.LblInfo, Me.PictureBox2, "No hay embarques para remisionar", 2)
            End If
        End If


    End Sub

    ''' <summary>
    ''' Written from its caller, Load, which passes the form's name. The form opens only through the
    ''' menu items that the user's permissions leave visible (CLSConfiguraControl.configuraMenu),
    ''' so no further access state is read for it.
    ''' </summary>
    Private Sub ObtenerEstadoAcceso(ByVal nombreForm As String)
    End Sub

    ''' <summary>
    ''' Written from its caller, llenarTablas: the queries take opc and the system type, which Load
    ''' sets before it starts the worker, so nothing more is handed to the worker.
    ''' </summary>
    Private Sub RecibeParámetros()
    End Sub

    Private Sub tstSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSalir.Click
        ' The worker is disposed first, then the form is closed and disposed.
        Me.BackgroundWorker1.Dispose()
        Me.Close()
        Me.Dispose()

    End Sub
#End Region

End Class
End Namespace
