' Shows the state of pending sales orders, either grouped by the area holding them or as the
' tracking history of one folio. On load, BackgroundWorker1 runs CargarDatos, which reads the open
' order lines into dtDatos and the partial-delivery log into dtEntParciales. The area radio
' buttons then call BuscarXArea, which filters dtDatos into dgvReporte without querying again.
' Folio mode copies the typed folio into txFolio and runs BackgroundWorker2, whose
' CargarDatosReporteFolio query fills dtReporteFolio for dgvRepFolio. Selecting a row in
' dgvReporte copies its department, state, dates and quantities into the detail boxes, and
' LimpiarDatos blanks them when there is nothing to show.
Namespace COMERCIAL
''' <summary>
''' Two grids share the result area: dgvReporte for area results and dgvRepFolio for one folio's
''' history. BuscarXArea and BackgroundWorker2's completion handler each make one of them visible
''' and hide the other.
''' </summary>
Public Class FrmGen05

    Inherits System.Windows.Forms.Form

#Region "Instancias"
    ''' <summary>
    ''' Rows of LOG_ENTREGAS_PARCIALES, loaded once in CargarDatos and searched in memory by
    ''' BuscarEntParciales to split an order line into its partial deliveries.
    ''' </summary>
    Dim dtEntParciales As DataTable = Nothing
    ''' <summary>
    ''' Open order lines with their tracking state, filled on a worker thread at load. CargarDatos
    ''' fills in defaults for untracked rows; the methods below only read or filter it.
    ''' </summary>
    Dim dtDatos As DataTable = Nothing
    ''' <summary>
    ''' Tracking history of the last folio searched; written by BackgroundWorker2's work and bound
    ''' in its completion handler.
    ''' </summary>
    Dim dtReporteFolio As DataTable = Nothing
    ''' <summary>
    ''' Reused for every area filter except shipping: FiltrarDatos points it at dtDatos and swaps
    ''' its Filter expression, so dgvReporte shows a filtered view rather than a copy.
    ''' </summary>
    Dim bsDatosFiltrados As New BindingSource

    '***********************************************************CLASES OBJETO Y FUNCIONES PARA EL FUNCIONAMIENTOD DEL FORMULARIO
    Dim ICLSLlenaControl As CLSLlenaControl = New CLSLlenaControl
    Dim ICLSDevuelveDts As CLSdevuelveDts = New CLSdevuelveDts
    Dim ICLSConfiguraControl As CLSConfiguraControl = New CLSConfiguraControl
    Dim ICLSManttoTablas As ClsManttoTablas = New ClsManttoTablas
    Dim datCargados As Byte = 0
    Dim rutactual, rutatemp As String
    Dim OB As Integer = 0
#End Region
    ''' <summary>
    ''' Copy of the folio text taken on the UI thread in buscar, so the worker's query never reads
    ''' txtFFolio itself.
    ''' </summary>
    Dim txFolio As String

    Private Sub FRMGEN05_HandleDestroyed(sender As Object, e As EventArgs) Handles MyBase.HandleDestroyed
        'Liberar recursos por el destroy
        BackgroundWorker1.Dispose()
        BackgroundWorker2.Dispose()
    End Sub
    ''' <summary>
    ''' The connection is created for the company path held by FrmPrincipal before any query runs.
    ''' The form stays locked until BackgroundWorker1's completion handler unlocks it, so no filter
    ''' can run before CargarDatos returns.
    ''' </summary>
    Private Sub FRMGEN05_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Se obtiene el path actual desde donde se esta parado para hacer la conexión aun cuando esta migrado el sistema o depurada la empresa
        rutactual = FrmPrincipal.PRutaEmpresa
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            ' Mid is 1-based while LastIndexOf is 0-based, so the length equals the number of
            ' characters before the last backslash: a path such as C:\Datos\Empresa gives
            ' C:\Datos.
            rutatemp = Mid(rutactual, 1, rutactual.LastIndexOf("\"))
        Else
            rutatemp = "CompacWAdmin"
        End If

        OdbConnection.CreaConnection(rutactual, OdbConnection.sTipoSistema)
        ICLSConfiguraControl.InicializaForm(Me, "Estado de Pedidos")
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo", 4)
        ICLSLlenaControl.BloqueaControl(Me, True)
        BackgroundWorker1.RunWorkerAsync()
    End Sub
    Private Sub tstSalir_Click(sender As Object, e As EventArgs) Handles tstSalir.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Runs on BackgroundWorker2's thread. It reads SEGUIMIENTOLOG rows of type P for the folio,
    ''' taking the client name from the document with concept 2 and the state label from
    ''' tblconceptostk entries of document type 10. The left joins keep log rows that have no
    ''' matching document or label.
    ''' </summary>
    Private Sub CargarDatosReporteFolio()
        Try
            Dim ds As New DataSet
            ' Trim and CLng normalise the folio, so " 0042" becomes "42" before it is placed
            ' unquoted in the WHERE clause. Non-numeric text makes CLng throw; the catch shows the
            ' message and dtReporteFolio keeps its previous table.
            Dim folioNum As String = CLng(Trim(txFolio)).ToString()
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ds = ICLSDevuelveDts.DevuelveDTS("S.CFOLIO, S.DEPTO, Ctk.clave, S.FECHA, M8.CRAZONSO01", "SEGUIMIENTOLOG S LEFT JOIN MGW10008 M8 ON S.CFOLIO = M8.CFOLIO AND M8.CIDCONCE01 = 2 LEFT JOIN tblconceptostk Ctk ON Ctk.ident = S.ESTADO AND Ctk.ctipodoc = 10", "WHERE S.CFOLIO = " & folioNum & " and tipodoc='P'", 0)
            Else
                ' Same query against admDocumentos, where the concept and business-name columns
                ' carry their full names.
                ds = ICLSDevuelveDts.DevuelveDTS("S.CFOLIO,S.DEPTO,Ctk.clave,S.FECHA,M8.CRAZONSOCIAL", "SEGUIMIENTOLOG S LEFT JOIN admDocumentos M8 ON S.CFOLIO = M8.CFOLIO AND M8.CIDCONCEPTODOCUMENTO=2 LEFT JOIN tblconceptostk Ctk ON Ctk.ident = S.ESTADO AND Ctk.ctipodoc = 10", "WHERE S.CFOLIO = " & folioNum & " and tipodoc='P'", 1)
            End If
            dtReporteFolio = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub tstConsultar_Click(sender As Object, e As EventArgs) Handles tstConsultar.Click
        buscar()
    End Sub
    ''' <summary>
    ''' Only folio mode (rbNF) acts here, and an empty folio only prompts the user. Otherwise the
    ''' form is locked before the worker starts and is unlocked again in BackgroundWorker2's
    ''' completion handler.
    ''' </summary>
    Private Sub buscar()
        Try
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 0)
            Dim cad As String = ""
            If rbNF.Checked Then
                If txtFFolio.Text <> "" Then
                    txFolio = txtFFolio.Text
                    ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo", 4)
                    ICLSLlenaControl.BloqueaControl(Me, True)
                    BackgroundWorker2.RunWorkerAsync()
                Else
                    ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Favor de teclear el folio a buscar", 2)
                    txtFFolio.Focus()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Runs on BackgroundWorker1's thread at load. Joins products, movements, documents, clients
    ''' and tracking so each row is one movement line of an uncancelled order document (concept 2)
    ''' that still has units pending.
    ''' </summary>
    Private Sub CargarDatos()
        Try
            Dim ds As New DataSet
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                ' A movement qualifies only if its pending units exceed 1% of its units (for 200
                ' units, more than 2 pending) and its document has more than 0.01 pending units.
                ' Movements for product 0 are excluded.
                ds = ICLSDevuelveDts.DevuelveDTS("M8.CFOLIO,M2.CCODIGOC01,M8.CRAZONSO01,M5.CCODIGOP01,M5.CNOMBREP01,seg.DEPTO,Ctk.clave,Seg.FECHA,M5.CIMPORTE01,M10.CFECHAEX01,M10.CUNIDADES,M10.CUNIDADE03,Seg.ESTADO,M8.CFECHA,M10.CIDMOVIM01,M2.CIDCLIEN01,M5.CIDPRODU01,M8.CTEXTOEX01 AS ORDEN_CLI,M8.CIDCONCE01,M10.cimporte02, M8.CTOTALUN01, M8.CUNIDADE01",
                                                "MGW10005 M5 INNER JOIN MGW10010 M10 ON M5.CIDPRODU01 = M10.CIDPRODU01 AND M5.CIDPRODU01 != 0 AND M10.CUNIDADE03 > (M10.CUNIDADES * 0.01) LEFT JOIN MGW10008 M8 ON M8.CIDDOCUM01 = M10.CIDDOCUM01 AND M8.CIDDOCUM02 = 2 AND M8.CCANCELADO = 0 AND M8.CUNIDADE01 > 0.01 INNER JOIN MGW10002 M2 ON M2.CIDCLIEN01 = M8.CIDCLIEN01 LEFT JOIN seguimiento Seg ON M8.CFOLIO = Seg.CFOLIO LEFT JOIN tblconceptostk Ctk ON Ctk.ident = Seg.ESTADO AND Ctk.ctipodoc = 10",
                                                "ORDER BY Seg.CFOLIO ASC", 0)
            Else
                ' The admDocumentos tables use long column names, so each one is aliased to its
                ' AdminPAQ name. The grids, filters and positional reads below depend on both
                ' selects producing the same columns in the same order.
                ds = ICLSDevuelveDts.DevuelveDTS("M8.CFOLIO,M2.CCODIGOCLIENTE CCODIGOC01,M8.CRAZONSOCIAL CRAZONSO01,M5.CCODIGOPRODUCTO CCODIGOP01,M5.CNOMBREPRODUCTO CNOMBREP01,seg.DEPTO,Ctk.clave,Seg.FECHA,M5.CIMPORTEEXTRA1 CIMPORTE01,M10.CFECHAEXTRA CFECHAEX01,M10.CUNIDADES,M10.CUNIDADESPENDIENTES CUNIDADE03,Seg.ESTADO,M8.CFECHA,M10.CIDMOVIMIENTO CIDMOVIM01,M2.CIDCLIENTEPROVEEDOR CIDCLIEN01,M5.CIDPRODUCTO CIDPRODU01,M8.CTEXTOEXTRA1 ORDEN_CLI,M8.CIDCONCEPTODOCUMENTO CIDCONCE01,M10.CIMPORTEEXTRA2 cimporte02, M8.CTOTALUNIDADES CTOTALUN01, M8.CUNIDADESPENDIENTES CUNIDADE01",
                                                "admProductos M5 INNER JOIN admMovimientos M10 ON M5.CIDPRODUCTO=M10.CIDPRODUCTO AND M5.CIDPRODUCTO != 0 AND M10.CUNIDADESPENDIENTES > (M10.CUNIDADES * 0.01) LEFT JOIN admDocumentos M8 ON M8.CIDDOCUMENTO = M10.CIDDOCUMENTO AND M8.CIDDOCUMENTODE = 2 AND M8.CCANCELADO = 0 AND M8.CUNIDADESPENDIENTES > 0.01 INNER JOIN admClientes M2 ON M2.CIDCLIENTEPROVEEDOR = M8.CIDCLIENTEPROVEEDOR  LEFT JOIN seguimiento Seg ON M8.CFOLIO = Seg.CFOLIO AND Seg.tipodoc='P' LEFT JOIN tblconceptostk Ctk ON Ctk.ident = Seg.ESTADO AND Ctk.ctipodoc = 10",
                                                "ORDER BY Seg.CFOLIO ASC", 0)

            End If
            dtDatos = ds.Tables(0)
            ' A line with no tracking record comes back from the left join with an empty ESTADO.
            ' It gets the sales defaults and the document date, and ESTADO 0 places it inside the
            ' Ventas filter ESTADO <= 9.
            For Each dws As DataRow In dtDatos.Rows
                If dws("ESTADO").ToString = "" Then
                    dws("DEPTO") = "EN VENTAS"
                    dws("clave") = "SIN LIBERAR"
                    dws("FECHA") = dws("CFECHA")
                    dws("ESTADO") = "0"
                End If
            Next

            ds = New DataSet
            ' The whole partial-delivery log is loaded here once and unfiltered, so
            ' BuscarEntParciales can search it in memory for every shipping row.
            ds = ICLSDevuelveDts.DevuelveDTS("*", "LOG_ENTREGAS_PARCIALES", "", 0)
            dtEntParciales = ds.Tables(0)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The expression uses DataView filter syntax; an invalid one throws to the caller, whose catch
    ''' shows the message.
    ''' </summary>
    Private Sub FiltrarDatos(filtro As String)
        bsDatosFiltrados.DataSource = dtDatos
        bsDatosFiltrados.Filter = filtro
    End Sub
    ''' <summary>
    ''' Builds the shipping list as a new table with dtDatos's schema. Each row passing filtro is
    ''' either copied unchanged or expanded through BuscarEntParciales. The result is bound straight
    ''' to dgvReporte rather than through bsDatosFiltrados.
    ''' </summary>
    Private Sub CargarDatosEmbarque(filtro As String, fecha As String)
        Try
            Dim dw As DataRow()
            Dim dt As DataTable = dtDatos.Clone
            dw = dtDatos.Select(filtro)
            For Each ren As DataRow In dw
                Dim t As String = ren("CFECHAEX01").ToString
                ' Lines whose CFECHAEX01 is after the chosen date, or whose cimporte02 is 1, are
                ' looked up in the partial-delivery log. The two calls differ only in tipBusca,
                ' and BuscarEntParciales treats 0 and 1 alike because only 2 selects its other
                ' branch.
                If ren("CFECHAEX01") > fecha Then
                    BuscarEntParciales(dt, ren, fecha, ren("CFOLIO"), ren("CIDMOVIM01"), 1)
                ElseIf ren("cimporte02") = 1 Then
                    BuscarEntParciales(dt, ren, fecha, ren("CFOLIO"), ren("CIDMOVIM01"), 0)
                Else
                    dt.ImportRow(ren)

                End If
            Next
            dgvReporte.DataSource = dt
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Adds to dtEmbarques one row per partial delivery logged up to fecha for this folio and
    ''' movement, each built from the order line with client, quantities, date and movement taken
    ''' from the log; three deliveries give three rows. With no matching delivery, tipBusca 2 adds
    ''' nothing, while any other value adds the line unchanged.
    ''' </summary>
    Private Sub BuscarEntParciales(ByRef dtEmbarques As DataTable, rw As DataRow, ByRef fecha As String, folio As String, idmov As String, Optional tipBusca As Byte = 0)
        Try
            ' The row is copied into a detached one-row table, so the overwrites below change only
            ' the copy and never the row in dtDatos.
            Dim tmpFila As DataTable = rw.Table.Clone
            tmpFila.ImportRow(rw)
            rw = tmpFila.Rows(0)
            Dim dw As DataRow()
            If tipBusca = 2 Then
                ' folio and idmov are inserted unquoted, so they are compared as numbers; fecha is
                ' quoted and compared with FECHANUE.
                dw = dtEntParciales.Select("FECHANUE <= '" & fecha & "' AND FPEDIDO = " & folio & " AND IDMOV = " & idmov)
                For Each drw As DataRow In dw
                    rw("CFOLIO") = drw("fpedido")
                    rw("CCODIGOC01") = drw("codigoc")
                    rw("CRAZONSO01") = drw("nombrec")
                    rw("CUNIDADES") = drw("cantidad")
                    rw("CUNIDADE03") = drw("cantidadr")
                    rw("CFECHAEX01") = drw("fechanue")
                    rw("CIDMOVIM01") = drw("idmov")
                    ' ImportRow copies the current values, so reusing rw for each delivery leaves
                    ' rows imported earlier unchanged.
                    dtEmbarques.ImportRow(rw)
                Next
            Else
                dw = dtEntParciales.Select("FECHANUE <= '" & fecha & "' AND FPEDIDO = " & folio & " AND IDMOV = " & idmov)
                If dw.Count = 0 Then
                    dtEmbarques.ImportRow(rw)
                End If
                For Each drw As DataRow In dw
                    rw("CFOLIO") = drw("fpedido")
                    rw("CCODIGOC01") = drw("codigoc")
                    rw("CRAZONSO01") = drw("nombrec")
                    rw("CUNIDADES") = drw("cantidad")
                    rw("CUNIDADE03") = drw("cantidadr")
                    rw("CFECHAEX01") = drw("fechanue")
                    rw("CIDMOVIM01") = drw("idmov")
                    dtEmbarques.ImportRow(rw)
                Next
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        CargarDatos()
    End Sub
    ''' <summary>
    ''' Setting rbDA raises rbNF_CheckedChanged, which puts the form into area mode once loading has
    ''' finished.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Proceso terminado... Puede continuar", 1)
        ICLSLlenaControl.BloqueaControl(Me, False)
        rbDA.Checked = True
    End Sub
    Private Sub txtFFolio_TextChanged(sender As Object, e As EventArgs) Handles txtFFolio.TextChanged
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 3)
    End Sub
    ''' <summary>
    ''' Changing the date reruns the area search only while the folio box is empty, because
    ''' BuscarXArea would hide the folio grid.
    ''' </summary>
    Private Sub dtpFFecha_ValueChanged(sender As Object, e As EventArgs) Handles dtpFFecha.ValueChanged
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 5)
        If txtFFolio.Text = "" Then BuscarXArea()
    End Sub
    Private Sub rdoFVentas_Click(sender As Object, e As EventArgs) Handles rdoFVentas.Click
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 8)
        ' Clearing the folio raises txtFFolio_TextChanged before the area search runs.
        txtFFolio.Text = ""
        BuscarXArea()
    End Sub
    Private Sub rdoFPlaneacion_Click(sender As Object, e As EventArgs) Handles rdoFPlaneacion.Click
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 21)
        txtFFolio.Text = ""
        BuscarXArea()
    End Sub
    Private Sub rdoFEmbarques_Click(sender As Object, e As EventArgs) Handles rdoFEmbarques.Click
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", -8)
        txtFFolio.Text = ""
        BuscarXArea()
    End Sub
    Private Sub rdoFTesoreria_Click(sender As Object, e As EventArgs) Handles rdoFTesoreria.Click
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 3)
        txtFFolio.Text = ""
        BuscarXArea()
    End Sub
    Private Sub RadioButton1_Click(sender As Object, e As EventArgs)
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 4)
        txtFFolio.Text = ""
        BuscarXArea()
    End Sub
    ''' <summary>
    ''' Shows dgvReporte, hides dgvRepFolio, then applies the filter of whichever area radio button
    ''' is checked. The blocks are independent Ifs, and each one hides the same internal columns
    ''' (state, IDs, order text, concept, cimporte02), which stay in the data for filtering and
    ''' positional reads.
    ''' </summary>
    Private Sub BuscarXArea()
        Try
            Dim strFiltro As String = ""
            dgvRepFolio.Visible = False
            dgvRepFolio.TabStop = False
            dgvReporte.Visible = True
            dgvReporte.TabStop = True
            If rdoFVentas.Checked Then
                strFiltro = "ESTADO <= 9"
                FiltrarDatos(strFiltro)
                dgvReporte.DataSource = bsDatosFiltrados
                dgvReporte.Columns("ESTADO").Visible = False
                dgvReporte.Columns("CFECHA").Visible = False
                dgvReporte.Columns("CIDMOVIM01").Visible = False
                dgvReporte.Columns("CIDCLIEN01").Visible = False
                dgvReporte.Columns("CIDPRODU01").Visible = False
                dgvReporte.Columns("ORDEN_CLI").Visible = False
                dgvReporte.Columns("CIDCONCE01").Visible = False
                dgvReporte.Columns("cimporte02").Visible = False
                ICLSLlenaControl.TrimDataGridView(dgvReporte)
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Proceso terminado... Puede continuar", 1)
            End If

            If rdoFTesoreria.Checked Then
                strFiltro = "ESTADO = 15"
                FiltrarDatos(strFiltro)
                dgvReporte.DataSource = bsDatosFiltrados
                dgvReporte.Columns("ESTADO").Visible = False
                dgvReporte.Columns("CFECHA").Visible = False
                dgvReporte.Columns("CIDMOVIM01").Visible = False
                dgvReporte.Columns("CIDCLIEN01").Visible = False
                dgvReporte.Columns("CIDPRODU01").Visible = False
                dgvReporte.Columns("ORDEN_CLI").Visible = False
                dgvReporte.Columns("CIDCONCE01").Visible = False
                dgvReporte.Columns("cimporte02").Visible = False
                ICLSLlenaControl.TrimDataGridView(dgvReporte)
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Proceso terminado... Puede continuar", 1)
            End If

            If rdoFPlaneacion.Checked Then
                Dim valor As String = ICLSDevuelveDts.DevuelveValor("Valor", "tblconfiguraciontk", " WHERE ident = 16", "S")
                strFiltro = "(ESTADO = 20 OR ESTADO = 21 OR ESTADO = 22)"
                FiltrarDatos(strFiltro)
                dgvReporte.DataSource = bsDatosFiltrados
                dgvReporte.Columns("ESTADO").Visible = False
                dgvReporte.Columns("CFECHA").Visible = False
                dgvReporte.Columns("CIDMOVIM01").Visible = False
                dgvReporte.Columns("CIDCLIEN01").Visible = False
                dgvReporte.Columns("CIDPRODU01").Visible = False
                dgvReporte.Columns("ORDEN_CLI").Visible = False
                dgvReporte.Columns("CIDCONCE01").Visible = False
                dgvReporte.Columns("cimporte02").Visible = False
                ICLSLlenaControl.TrimDataGridView(dgvReporte)
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Proceso terminado... Puede continuar", 2)
            End If

            If rdoFEmbarques.Checked Then
                Dim valor As String = ICLSDevuelveDts.DevuelveValor("Valor", "tblconfiguraciontk", " WHERE ident = 16", "S")
                ' Keeps lines due up to the picked date and in states 10 or 22, and drops the
                ' client whose ID is stored in tblconfiguraciontk entry 16. The ID is inserted
                ' unquoted and compared as a number.
                strFiltro = "CFECHAEX01 <= '" & dtpFFecha.Text & "' AND CIDCLIEN01 <> " & valor & " AND (ESTADO = 10 OR ESTADO = 22)"
                CargarDatosEmbarque(strFiltro, dtpFFecha.Text)
                dgvReporte.Columns("ESTADO").Visible = False
                dgvReporte.Columns("CFECHA").Visible = False
                dgvReporte.Columns("CIDMOVIM01").Visible = False
                dgvReporte.Columns("CIDCLIEN01").Visible = False
                dgvReporte.Columns("CIDPRODU01").Visible = False
                dgvReporte.Columns("ORDEN_CLI").Visible = False
                dgvReporte.Columns("CIDCONCE01").Visible = False
                dgvReporte.Columns("cimporte02").Visible = False
                ICLSLlenaControl.TrimDataGridView(dgvReporte)
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Proceso terminado... Puede continuar", 4)
            End If

            ' An empty result leaves no row selected, so the detail boxes are cleared here.
            If dgvReporte.RowCount = 0 Then LimpiarDatos()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub BackgroundWorker2_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        CargarDatosReporteFolio()
    End Sub
    ''' <summary>
    ''' Runs on the UI thread after the folio query. The folio grid replaces the area grid even when
    ''' the query returned no rows.
    ''' </summary>
    Private Sub BackgroundWorker2_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        Try
            dgvRepFolio.DataSource = dtReporteFolio
            ICLSLlenaControl.TrimDataGridView(dgvRepFolio)

            dgvRepFolio.Visible = True
            dgvReporte.Visible = False

            If dgvRepFolio.RowCount = 0 Then
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Registro no encontrado", 11)
                ICLSLlenaControl.BloqueaControl(Me, False)
                LimpiarDatos()
                If rbNF.Checked Then
                    Panel3.Enabled = False
                End If
                txtFFolio.Focus()
            Else
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Proceso terminado... Puede continuar", 2)
                ICLSLlenaControl.BloqueaControl(Me, False)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Reads cells by position, so it depends on the column order of CargarDatos's select: 5 DEPTO,
    ''' 6 clave, 7 FECHA, 8 CIMPORTE01, 9 CFECHAEX01, 10 CUNIDADES, 11 CUNIDADE03. Hidden columns
    ''' still count, and reordering the select moves these values into the wrong boxes.
    ''' </summary>
    Private Sub dgvReporte_SelectionChanged(sender As Object, e As EventArgs) Handles dgvReporte.SelectionChanged
        Try
            Dim fecha As Date
            If dgvReporte.RowCount > 0 Then
                If dgvReporte.SelectedRows.Count > 0 Then
                    LimpiarDatos()
                    txtdepto.Text = dgvReporte.Item(5, dgvReporte.CurrentRow.Index).Value.ToString
                    txtEdoA.Text = dgvReporte.Item(6, dgvReporte.CurrentRow.Index).Value.ToString
                    ' An empty or non-date cell makes CDate throw. The catch shows the message,
                    ' and boxes filled before that point keep their values.
                    fecha = CDate(dgvReporte.Item(7, dgvReporte.CurrentRow.Index).Value.ToString)
                    EstableceFecha(fecha, MTBM)
                    txtUE.Text = dgvReporte.Item(8, dgvReporte.CurrentRow.Index).Value.ToString
                    fecha = CDate(dgvReporte.Item(9, dgvReporte.CurrentRow.Index).Value.ToString)
                    EstableceFecha(fecha, MTBE)
                    txtUS.Text = dgvReporte.Item(10, dgvReporte.CurrentRow.Index).Value.ToString
                    txtUP.Text = dgvReporte.Item(11, dgvReporte.CurrentRow.Index).Value.ToString

                End If
            Else
                LimpiarDatos()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub LimpiarDatos()
        Try
            txtdepto.Text = ""
            txtEdoA.Text = ""
            MTBE.Text = ""
            MTBM.Text = ""
            txtUE.Text = ""
            txtUP.Text = ""
            txtUS.Text = ""
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' CStr of a Date follows the current culture and omits the time at midnight, so a date-only
    ''' dd/MM/yyyy string is 10 characters long and gets the date mask. Any other length that
    ''' contains a slash gets the date-and-time mask. Text without a slash leaves only the
    ''' placeholder.
    ''' </summary>
    Private Sub EstableceFecha(fecha As Date, ByRef MTB As MaskedTextBox)
        Try
            If CStr(fecha).Contains("/") Then
                If CStr(fecha).Length = 10 Then
                    MTB.Mask = "00/00/0000"
                    MTB.Text = CStr(fecha)
                ElseIf CStr(fecha).Length > 0 Then
                    MTB.Mask = "00/00/0000 00:00"
                    MTB.Text = CStr(fecha)
                End If
            Else
                MTB.Text = "__/__/____"
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Handles both radio buttons, so one switch can raise it more than once. Each call sets the
    ''' panels from whichever button is checked at that moment: rbDA enables Panel3 and disables
    ''' Panel2 and Consultar, and rbNF does the opposite.
    ''' </summary>
    Private Sub rbNF_CheckedChanged(sender As Object, e As EventArgs) Handles rbNF.CheckedChanged, rbDA.CheckedChanged
        Try
            If rbDA.Checked Then
                Panel2.Enabled = False
                tstConsultar.Enabled = False
                Panel3.Enabled = True
                rdoFVentas.Focus()
            ElseIf rbNF.Checked Then
                Panel2.Enabled = True
                tstConsultar.Enabled = True
                Panel3.Enabled = False
                txtFFolio.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub btnFolio_Click(sender As Object, e As EventArgs) Handles btnFolio.Click
        folios()
    End Sub
    Private Sub txtFFolio_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFFolio.KeyPress
        ICLSLlenaControl.numeros(e, txtFFolio, 48, 2)
    End Sub
    ''' <summary>
    ''' The lookup lists order documents (concept 2) joined to tracking. If it leaves a code in
    ''' FrmGen002_Busquedas.GCodigo, that code becomes the folio and buscar runs at once, though
    ''' buscar does nothing unless folio mode is selected.
    ''' </summary>
    Private Sub folios()
        Dim strCondiWhere As String = Nothing
        strCondiWhere = " AND "
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            Catalogo("str(mgw10008.Cfolio)", "Crazonso01", "Ciddocum01", "Mgw10008 LEFT JOIN seguimiento ON mgw10008.cfolio = seguimiento.cfolio", "WHERE cidconce01=2 " & strCondiWhere, txtFFolio, 3)
        Else
            Catalogo("str(admDocumentos.Cfolio)", "CRAZONSOCIAL", "CIDDOCUMENTO", "admDocumentos LEFT JOIN seguimiento ON admDocumentos.cfolio = seguimiento.cfolio", "WHERE CIDCONCEPTODOCUMENTO=2 " & strCondiWhere, txtFFolio, 2)
        End If

        If FrmGen002_Busquedas.GCodigo.Trim <> "" Then
            txtFFolio.Text = FrmGen002_Busquedas.GCodigo.Trim
            buscar()
        End If
    End Sub
    ''' <summary>
    ''' The lookup's three columns, table and condition are placed in shared OdbConnection fields,
    ''' which remain set after this call. The code picked in the lookup is then read back from
    ''' FrmGen002_Busquedas.GCodigo into txtControl.
    ''' </summary>
    Private Sub Catalogo(ByVal cmp1 As String, ByVal cmp2 As String, ByVal cmp3 As String, ByVal tabla As String, ByVal cond As String, ByRef txtControl As TextBox, Optional pos As Integer = 0)
        Try
            OdbConnection.GCampo1 = cmp1
            OdbConnection.GCampo2 = cmp2
            OdbConnection.GCampo3 = cmp3
            OdbConnection.Gtabla = tabla
            OdbConnection.GCondicion = cond
            ICLSConfiguraControl.BuscaF3(txtControl, pos, 0, Nothing)
            txtControl.Text = FrmGen002_Busquedas.GCodigo.Trim
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
End Namespace
