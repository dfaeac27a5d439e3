' Builds a report of pending sales-order lines, filtered by client, product, delivery-date range
' and follow-up status. On load the form locks itself and starts a background worker. The worker
' reads the status catalogue, the pending order lines and the server date. When it completes, the
' form sets the date pickers, fills the status grid and unlocks the controls. Each query has two
' variants chosen by OdbConnection.sTipoSistema: the "AdminPAQ" tables (mgw...) and the adm...
' tables. The second variant aliases its columns to the AdminPAQ names so the rest of the code
' reads one set of column names. tstConsulta_Click then turns the user's choices into a
' DataTable.Select filter over the loaded lines and sends the matching rows to an RDLC report.
Imports System.ComponentModel
Namespace COMERCIAL
Public Class FrmGen10

    ''' <summary>
    ''' Helper objects used across the handlers for status messages, control locking, queries, the
    ''' server date and the F3 lookup dialog.
    ''' </summary>
    Private ICLSLlenaControl As New CLSLlenaControl
    Private ICLSDevuelveDts As New CLSdevuelveDts
    Private ICLSConfiguraControl As New CLSConfiguraControl
    Private ICLSManttoTablas As New ClsManttoTablas

    Private bsDatosFiltrados As New BindingSource
    ''' <summary>
    ''' Status catalogue with columns clave, selec and ident; the grid's selec checkbox and the
    ''' hidden ident are read back when the filter is built.
    ''' </summary>
    Private dttTiposEstatus As DataTable
    ''' <summary>
    ''' Pending order lines left after CargarPedPendientes drops fulfilled lines; tstConsulta_Click
    ''' queries it with Select.
    ''' </summary>
    Private dttPedPendientes As DataTable
    ''' <summary>
    ''' Same structure as the grouped movement totals, holding only the rows imported for lines that
    ''' were kept in the loop.
    ''' </summary>
    Private dttPartidasSurtidas As DataTable
    Private dttPartidadPendienteXS As DataTable
    ''' <summary>
    ''' Rows matched by the last consultation filter, passed to RealizaReporte.
    ''' </summary>
    Private rowsPedPenFiltro As DataRow()
    Private rowsPedSurtirFiltro As DataRow()

    Private dtConsulta As DataTable
    ''' <summary>
    ''' Set to 1 when F3 is pressed in a code box, so the following LostFocus skips its own lookup
    ''' because the dialog has already filled in the code and name; any other key resets it to 0.
    ''' </summary>
    Private BbanderaF3 As Byte = 0
    ''' <summary>
    ''' Client id of the current code, or "0" when no client was found.
    ''' </summary>
    Private idClien As String = ""
    ''' <summary>
    ''' Company path taken from the main form and used to open the connection; rutatemp keeps its
    ''' parent folder for AdminPAQ, or a fixed text otherwise.
    ''' </summary>
    Private rutactual As String = ""
    Private rutatemp As String = ""
    Private filtro As String = ""

    Private Bandera As Integer = 0
    ''' <summary>
    ''' Server date written by DoWork and read in RunWorkerCompleted, so it holds a real value only
    ''' after the worker finishes.
    ''' </summary>
    Dim d As Date = Nothing

    ''' <summary>
    ''' Releases the background worker together with the form's window handle.
    ''' </summary>
    Private Sub FRMGEN10_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
        Me.BackgroundWorker1.Dispose()
    End Sub
    ''' <summary>
    ''' The connection has to exist before RunWorkerAsync because DoWork queries through it; the
    ''' form stays locked until RunWorkerCompleted unlocks it.
    ''' </summary>
    Private Sub FRMGEN10_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ICLSConfiguraControl.InicializaForm(Me, "Pedidos Pendientes por Entregar")
        ICLSLlenaControl.BloqueaControl(Me, True)
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo", 0)

        rutactual = FrmPrincipal.PRutaEmpresa
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            ' Mid is 1-based and LastIndexOf is 0-based, so the index of the last backslash is
            ' exactly the length of the folder part, e.g. "C:\Empresas\Demo" gives 11 and
            ' "C:\Empresas".
            rutatemp = Mid(rutactual, 1, rutactual.LastIndexOf("\"))
        Else
            rutatemp = "CompacWAdmin"
        End If
        OdbConnection.CreaConnection(rutactual, OdbConnection.sTipoSistema)
        BackgroundWorker1.RunWorkerAsync()
    End Sub
    Private Sub tstSalir1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstSalir1.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' F3 opens the lookup dialog; the TAB sent afterwards moves focus on, and the LostFocus it
    ''' raises does nothing because the flag is 1.
    ''' </summary>
    Private Sub txtCCliente_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCCliente.KeyDown
        If e.KeyCode = Keys.F3 Then
            Me.BbanderaF3 = 1
            ConsultaCliente()
            SendKeys.Send("{TAB}")
        Else
            Me.BbanderaF3 = 0
        End If
    End Sub
    ''' <summary>
    ''' The lookup dialog reads the column names, table and WHERE prefix from the shared
    ''' OdbConnection fields, so they must be set before BuscaF3; the chosen code, name and id come
    ''' back through FrmGen002_Busquedas shared fields.
    ''' </summary>
    Private Sub ConsultaCliente()
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 1)

        Try
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                OdbConnection.GCampo1 = "CCODIGOC01"
                OdbConnection.GCampo2 = "CRAZONSO01"
                OdbConnection.GCampo3 = "CIDCLIEN01"
                OdbConnection.Gtabla = "mgw10002"
                ' Ends in AND so that BuscaF3 can append its own condition; only client types 1
                ' and 2 are offered.
                OdbConnection.GCondicion = "WHERE (CTIPOCLI01 = 1 OR CTIPOCLI01 = 2) AND"
            Else
                OdbConnection.GCampo1 = "CCODIGOCLIENTE"
                OdbConnection.GCampo2 = "CRAZONSOCIAL"
                OdbConnection.GCampo3 = "CIDCLIENTEPROVEEDOR"
                OdbConnection.Gtabla = "admClientes"
                OdbConnection.GCondicion = "WHERE (CTIPOCLIENTE=1 OR CTIPOCLIENTE=2) AND"
            End If

            Me.ICLSConfiguraControl.BuscaF3(Me.txtCCliente, CByte(0), CByte(0), Nothing)

            Me.txtCCliente.Text = Trim(FrmGen002_Busquedas.GCodigo)
            Me.txtNomCliente.Text = Trim(FrmGen002_Busquedas.GDescripcion)
            ' The id is taken from the dialog only when a name came back; otherwise it stays "0".
            idClien = "0"
            If Me.txtNomCliente.Text > "" Then
                idClien = Trim(FrmGen002_Busquedas.Gidentificador)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub txtCCliente_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCCliente.KeyPress
        If e.KeyChar = Chr(Keys.Return) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub
    ''' <summary>
    ''' Resolves a typed client code to its name and id when focus leaves the box without F3; single
    ''' quotes are doubled for the SQL literal, so O'Neil becomes O''Neil.
    ''' </summary>
    Private Sub txtCCliente_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCCliente.LostFocus
        Try
            If Me.BbanderaF3 = 0 Then
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 0)
                Dim dts As DataSet
                If Me.txtCCliente.Text <> "" Then
                    dts = New DataSet
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        dts = ICLSDevuelveDts.DevuelveDTS("DISTINC CRAZONSO01 AS nombre, CIDCLIEN01 AS id", "mgw10002", "WHERE CCODIGOC01 = '" & Replace(Trim(Me.txtCCliente.Text), "'", "''") & "' AND (CTIPOCLI01 = 1 OR CTIPOCLI01 = 2)", 0)
                    Else
                        dts = ICLSDevuelveDts.DevuelveDTS("DISTINCT CRAZONSOCIAL AS nombre, CIDCLIENTEPROVEEDOR AS id", "admClientes", "WHERE CCODIGOCLIENTE = '" & Replace(Trim(Me.txtCCliente.Text), "'", "''") & "' AND (CTIPOCLIENTE = 1 OR CTIPOCLIENTE = 2)", 0)
                    End If
                    ' When several rows match, the first one supplies the id and upper-cased name.
                    If dts.Tables(0).Rows.Count > 0 Then
                        idClien = dts.Tables(0).Rows(0)("id").ToString
                        Me.txtNomCliente.Text = Trim(UCase(dts.Tables(0).Rows(0)("nombre").ToString))
                    Else
                        idClien = "0"
                        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Registro no encontrado", 2)
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Clearing the name on every edit matters because tstConsulta_Click adds the client condition
    ''' only when the name box is non-empty, i.e. after a successful lookup.
    ''' </summary>
    Private Sub txtCCliente_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCCliente.TextChanged
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 3)
        Me.txtNomCliente.Text = ""
    End Sub
    Private Sub cmdF3Clientes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdF3Clientes.Click
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 29)
        ConsultaCliente()
    End Sub
    ''' <summary>
    ''' Runs on the worker thread; the three loads run in this order and fill fields that
    ''' RunWorkerCompleted reads.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        CargarTiposEstatus()
        CargarPedPendientes()
        d = ICLSLlenaControl.FechaServer().Date
    End Sub
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted

        ' The default range runs from 15 days before to one month after the server date; for a
        ' server date of 10 March in a non-leap year that is 23 February to 10 April.
        Me.dtpFechaIni.Value = DateAdd("d", -15, d)
        Me.dtpFechaFin.Value = DateAdd("M", 1, d)

        dgvTipEstatus.DataSource = dttTiposEstatus
        ' ident is hidden but stays in the grid because the filter reads it as the status value.
        dgvTipEstatus.Columns("ident").Visible = False
        ICLSLlenaControl.TrimDataGridView(dgvTipEstatus)
        dgvTipEstatus.Sort(dgvTipEstatus.Columns("ident"), System.ComponentModel.ListSortDirection.Ascending)

        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Proceso terminado... Puede continuar", 1)
        ICLSLlenaControl.BloqueaControl(Me, False)

    End Sub
    ''' <summary>
    ''' Loads the catalogue entries with ctipodoc 10; selec is a constant 0 column that serves as
    ''' each row's checkbox, and tstConsulta_Click includes only the rows where it is 1.
    ''' </summary>
    Private Sub CargarTiposEstatus()
        Try
            Dim dts As New DataSet

            dts = ICLSDevuelveDts.DevuelveDTS("clave, 0 AS selec, ident", _
                                              "tblconceptostk", _
                                              "WHERE ctipodoc = 10", 0)

            dttTiposEstatus = dts.Tables(0)

            Dim bs As New BindingSource
            bs.DataSource = dttTiposEstatus
            bs.Sort = "clave ASC"

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Replaces bsDatosFiltrados with a new BindingSource over dtDatos that applies the given
    ''' filter, and applies a sort only when modOrdenacion is non-empty.
    ''' </summary>
    Private Sub FiltrarDatos(ByVal dtDatos As DataTable, ByVal filtro As String, Optional ByVal modOrdenacion As String = "")
        Try
            bsDatosFiltrados = New BindingSource
            bsDatosFiltrados.DataSource = dtDatos
            bsDatosFiltrados.Filter = filtro
            If modOrdenacion > "" Then bsDatosFiltrados.Sort = modOrdenacion

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Loads each order movement (document concept 2, not cancelled) with its client, product,
    ''' planning, client date and follow-up status. RESERVADO, FACTURADO and PENDIENTE start as
    ''' 0.000, and particonsec and retraso start empty, as columns to be filled below. Lines judged
    ''' fulfilled are then removed.
    ''' </summary>
    Private Sub CargarPedPendientes()
        Try
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                dttPedPendientes = ICLSDevuelveDts.DevuelveDTS("ALLTRIM(M2.CCODIGOC01) AS CCODIGOC01,M8.CFOLIO,M8.CFECHA, M8.CTEXTOEX01,M8.CRAZONSO01,ALLTRIM(M5.CCODIGOP01) AS CCODIGOP01,M5.CNOMBREP01, M10.CUNIDADES,M10.CUNIDADE03,M10.CFECHAEX01,LISTA.CLIENTEPRO, FC.CFECHAEX01 AS FECHA_CLI, FC.fechaplan, M10.cidmovim01, M8.CUNIDADE01, 0.000 AS RESERVADO, 0.000 AS FACTURADO, 0.000 AS PENDIENTE, PP.FINICIAL AS FINICIALP, PP.FFINAL AS FFINALP,M10.COBSERVA01,M10.CNUMEROM01, Seg.ESTADO AS cvl_estado, ALLTRIM(Ctk.clave) AS estado, Seg.FECHA, Seg.DEPTO, PP.FOLIO, '' AS particonsec, '' AS retraso, M8.CTOTALUN01, M8.CUNIDADE01", "MGW10005 M5 INNER JOIN MGW10010 M10 ON M5.CIDPRODU01 = M10.CIDPRODU01 AND M5.CIDPRODU01 != 0 LEFT JOIN PLANEA_PRODUCCION PP ON PP.cidmovim01 = M10.cidmovim01 AND PP.SUFIJO = 1 LEFT JOIN MGW10008 M8 ON M8.CIDDOCUM01 = M10.CIDDOCUM01 AND M8.CIDCONCE01 = 2 AND M8.CCANCELADO = 0 INNER JOIN MGW10002 M2 ON M2.CIDCLIEN01 = M8.CIDCLIEN01 LEFT JOIN LISTA LISTA ON M8.CIDCLIEN01 = LISTA.CIDCLIEN01 AND M10.CIDPRODU01 = LISTA.CIDPRODU01 LEFT JOIN FECHA_CLIENTE FC ON M10.CIDMOVIM01 = FC.CIDMOVIM01 LEFT JOIN seguimiento Seg ON M8.CFOLIO = Seg.CFOLIO LEFT JOIN tblconceptostk Ctk ON Ctk.ident = Seg.ESTADO AND Ctk.ctipodoc = 10", "ORDER BY M10.cidmovim01 ASC", 0).Tables(0)
            Else
                dttPedPendientes = ICLSDevuelveDts.DevuelveDTS("RTRIM(LTRIM(M2.CCODIGOCLIENTE)) AS CCODIGOC01,M8.CFOLIO,M8.CFECHA,M8.CTEXTOEXTRA1 CTEXTOEX01,M8.CRAZONSOCIAL CRAZONSO01,RTRIM(LTRIM(M5.CCODIGOPRODUCTO)) AS CCODIGOP01,M5.CNOMBREPRODUCTO CNOMBREP01,M10.CUNIDADES,M10.CUNIDADESPENDIENTES CUNIDADE03,M10.CFECHAEXTRA CFECHAEX01,LISTA.CLIENTEPRO,FC.CFECHAEX01 AS FECHA_CLI, FC.fechaplan, M10.CIDMOVIMIENTO cidmovim01,M8.CUNIDADESPENDIENTES CUNIDADE01,0.000 AS RESERVADO, 0.000 AS FACTURADO, 0.000 AS PENDIENTE, PP.FINICIAL AS FINICIALP, PP.FFINAL AS FFINALP,M10.COBSERVAMOV COBSERVA01,M10.CNUMEROMOVIMIENTO CNUMEROM01, Seg.ESTADO AS cvl_estado, RTRIM(LTRIM(Ctk.clave)) AS estado,Seg.FECHA,Seg.DEPTO,PP.FOLIO,'' AS particonsec, '' AS retraso, M8.CTOTALUNIDADES CTOTALUN01,M8.CUNIDADESPENDIENTES CUNIDADE01", "admproductos M5 INNER JOIN admMovimientos M10 ON M5.CIDPRODUCTO= M10.CIDPRODUCTO AND M5.CIDPRODUCTO != 0 LEFT JOIN PLANEA_PRODUCCION PP ON PP.cidmovim01 = M10.CIDMOVIMIENTO AND PP.SUFIJO = 1 LEFT JOIN admDocumentos M8 ON M8.CIDDOCUMENTO = M10.CIDDOCUMENTO AND M8.CIDCONCEPTODOCUMENTO = 2 AND M8.CCANCELADO = 0 INNER JOIN admClientes M2 ON M2.CIDCLIENTEPROVEEDOR = M8.CIDCLIENTEPROVEEDOR LEFT JOIN LISTA LISTA ON M8.CIDCLIENTEPROVEEDOR = LISTA.CIDCLIEN01 AND M10.CIDPRODUCTO = LISTA.CIDPRODU01 LEFT JOIN FECHA_CLIENTE FC ON M10.CIDMOVIMIENTO = FC.CIDMOVIM01 LEFT JOIN seguimiento Seg ON M8.CFOLIO = Seg.CFOLIO LEFT JOIN tblconceptostk Ctk ON Ctk.ident = Seg.ESTADO AND Ctk.ctipodoc = 10", "ORDER BY M10.CIDMOVIMIENTO ASC", 0).Tables(0)
            End If
            If dttPedPendientes.Rows.Count > 0 Then

                ' Per document concept and origin movement, the total units that documents of that
                ' concept took from that origin movement.
                Dim dttPartdidasSurtidas As DataTable
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    dttPartdidasSurtidas = ICLSDevuelveDts.DevuelveDTS("M8.CIDCONCE01, M10.CIDMOVTO02, SUM(M10.CUNIDADES) AS UNIDADEST", _
                                                                        "MGW10008 M8, MGW10010 M10 ", _
                                                                        "WHERE M8.CIDDOCUM01 = M10.CIDDOCUM01 GROUP BY M8.CIDCONCE01, M10.CIDMOVTO02", 0).Tables(0)
                Else
                    dttPartdidasSurtidas = ICLSDevuelveDts.DevuelveDTS("M8.CIDCONCEPTODOCUMENTO CIDCONCE01,M10.CIDMOVTOORIGEN CIDMOVTO02,SUM(M10.CUNIDADES) AS UNIDADEST", _
                                                                       "admDocumentos M8, admMovimientos M10", _
                                                                       "WHERE M8.CIDDOCUMENTO=M10.CIDDOCUMENTO GROUP BY M8.CIDCONCEPTODOCUMENTO,M10.CIDMOVTOORIGEN", 0).Tables(0)
                End If

                ' Clone copies only the columns, so the table starts empty and receives imported
                ' rows below.
                dttPartidasSurtidas = dttPartdidasSurtidas.Clone()

                Dim fechaSer As Date = ICLSLlenaControl.FechaServer()
                Dim fecha As Date = fechaSer.Date
                ' Each line gets default status values, a delay label, billed and reserved
                ' quantities, and is then kept or deleted.
                For Each movl As DataRow In dttPedPendientes.Rows
                    ' A line with no follow-up row gets default values: department EN VENTAS,
                    ' status Sin liberar, the document date and status value "0". That lets the
                    ' "cvl_estado = 0" filter select it.
                    If movl("cvl_estado").ToString = "" Then
                        movl("DEPTO") = "EN VENTAS"
                        movl("estado") = "Sin liberar"
                        movl("FECHA") = movl("CFECHA")
                        movl("cvl_estado") = "0"
                    End If
                    'EVALUACIÓN DE LA PARTIDA CON RESPECTO A SU FECHA DE ENTREGA
                    If fecha > movl("cfechaex01") Then
                        movl("retraso") = "Retrasada"
                    Else
                        movl("retraso") = "A Tiempo"
                    End If

                    ' All grouped totals, of any concept, whose origin movement is this line's
                    ' movement id.
                    Dim rowsPedSurtirFiltro As DataRow() = dttPartdidasSurtidas.Select("CIDMOVTO02 = " & Trim(movl("cidmovim01")))

                    For i As Integer = 0 To rowsPedSurtirFiltro.Count - 1 Step 1
                        dttPartidasSurtidas.ImportRow(rowsPedSurtirFiltro(i))
                    Next

                    ' parcConsec becomes 1 when any matching total leaves less than 2% of the
                    ' ordered units outstanding: 100 ordered and 99 taken leaves 1 < 2 and sets
                    ' it, while 97 taken leaves 3 and does not. FACTURADO keeps the UNIDADEST of
                    ' the last non-zero row in the loop.
                    Dim parcConsec As Byte = CByte("0")
                    For j As Integer = 0 To rowsPedSurtirFiltro.Count - 1 Step 1
                        If rowsPedSurtirFiltro(j)("CIDMOVTO02") <> 0 Then
                            Dim unidadesPed As String = movl("CUNIDADES")
                            Dim unidadesSur As String = rowsPedSurtirFiltro(j)("UNIDADEST")

                            Dim margenPend As String = movl("CUNIDADES") * 0.02
                            Dim surtidas As String = movl("FACTURADO")
                            If movl("CUNIDADES") - rowsPedSurtirFiltro(j)("UNIDADEST") < movl("CUNIDADES") * 0.02 Then
                                parcConsec = CByte("1")
                            End If

                            movl("FACTURADO") = rowsPedSurtirFiltro(j)("UNIDADEST") 'TOTAL DE UNIDADES SURTIDAS PROVENIENTES DE LA FACTURA
                        End If
                    Next

                    Dim reservado As Byte = CByte("0")
                    ' Totals with concept 1027 for this movement; the first match's units go into
                    ' RESERVADO, and any match sets reservado to 1.
                    Dim rowsPedReservados() As DataRow = dttPartdidasSurtidas.Select("CIDCONCE01 = 1027 AND CIDMOVTO02 = " & movl("cidmovim01"))
                    If rowsPedReservados.Any = True Then
                        reservado = CByte("1")
                        movl("RESERVADO") = rowsPedReservados(CByte("0"))("UNIDADEST")
                    End If
                    Dim folio As String = movl("cidmovim01")
                    Dim pendiente As String = movl("CUNIDADE03")
                    Dim pedido As String = movl("CUNIDADES")
                    ' The line is deleted when it is either flagged above or has fewer than 2% of
                    ' its units still pending (CUNIDADE03), and it also has no 1027 total
                    ' (reservado is 0). For example, 100 ordered with 1 pending and no 1027 total
                    ' is deleted, while the same line with a 1027 total is kept.
                    If (parcConsec = CByte("1") Or _
                        movl("CUNIDADE03") < movl("CUNIDADES") * 0.02) And _
                        reservado = False Then
                        movl.Delete()
                    End If
                Next
                ' Commits the deletions so that later Select calls do not return the deleted
                ' lines.
                dttPedPendientes.AcceptChanges()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Works like ConsultaCliente but for products, offering only those with status 1 and type 1;
    ''' only the code and name are taken back.
    ''' </summary>
    Private Sub ConsultaProducto()
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 7)
        Try
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                OdbConnection.GCampo1 = "CCODIGOP01"
                OdbConnection.GCampo2 = "CNOMBREP01"
                OdbConnection.GCampo3 = "CIDPRODU01"
                OdbConnection.Gtabla = "mgw10005"
                OdbConnection.GCondicion = "WHERE cstatusp01 = 1 AND CTIPOPRO01 = 1 AND"
            Else
                OdbConnection.GCampo1 = "CCODIGOPRODUCTO"
                OdbConnection.GCampo2 = "CNOMBREPRODUCTO"
                OdbConnection.GCampo3 = "CIDPRODUCTO"
                OdbConnection.Gtabla = "admProductos"
                OdbConnection.GCondicion = "WHERE CSTATUSPRODUCTO = 1 AND CTIPOPRODUCTO = 1 AND"
            End If
            Me.ICLSConfiguraControl.BuscaF3(Me.txtCProducto, CByte(3), CByte(7), Nothing)
            Me.txtCProducto.Text = Trim(FrmGen002_Busquedas.GCodigo)
            Me.txtNomProducto.Text = Trim(FrmGen002_Busquedas.GDescripcion)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same F3 handling as the client box: the flag stops the LostFocus lookup after the dialog has
    ''' already filled in the fields.
    ''' </summary>
    Private Sub txtCProducto_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCProducto.KeyDown
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 1)
        If e.KeyCode = Keys.F3 Then
            Me.BbanderaF3 = 1
            ConsultaProducto()
            SendKeys.Send("{TAB}")
        Else
            Me.BbanderaF3 = 0
        End If
    End Sub
    Private Sub txtCProducto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCProducto.KeyPress
        If e.KeyChar = Chr(Keys.Return) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub
    ''' <summary>
    ''' Resolves a typed product code to its name among active type-1 products; unlike the client
    ''' box, no id is kept.
    ''' </summary>
    Private Sub txtCProducto_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCProducto.LostFocus
        Try
            If Me.BbanderaF3 = 0 Then
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 0)
                Dim dts As DataSet
                If Me.txtCProducto.Text <> "" Then
                    dts = New DataSet
                    If OdbConnection.sTipoSistema = "AdminPAQ" Then
                        dts = ICLSDevuelveDts.DevuelveDTS("DISTINC CNOMBREP01 AS nombre, CIDPRODU01 AS id", "mgw10005", "WHERE cstatusp01 = 1 AND CTIPOPRO01 = 1 AND CCODIGOP01 = '" & Replace(Trim(Me.txtCProducto.Text), "'", "''") & "'", 0)
                    Else
                        dts = ICLSDevuelveDts.DevuelveDTS("DISTINCT CNOMBREPRODUCTO AS nombre, CIDPRODUCTO AS id", _
                                                          "admProductos", _
                                                          "WHERE CSTATUSPRODUCTO=1 AND CTIPOPRODUCTO=1 AND CCODIGOPRODUCTO='" & Replace(Trim(Me.txtCProducto.Text), "'", "''") & "'", 0)
                    End If
                    If dts.Tables(0).Rows.Count > 0 Then
                        Me.txtNomProducto.Text = Trim(UCase(dts.Tables(0).Rows(0)("nombre").ToString))
                    Else
                        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Registro no encontrado", 2)
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Clearing the name means the product condition is dropped from the filter until a lookup
    ''' succeeds again.
    ''' </summary>
    Private Sub txtCProducto_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCProducto.TextChanged
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 8)
        Me.txtNomProducto.Text = ""
    End Sub
    Private Sub cmdF3Productos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdF3Productos.Click
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 9)
        ConsultaProducto()
    End Sub
    Private Sub dtpFechaIni_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFechaIni.ValueChanged
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 4)
    End Sub
    Private Sub dtpFechaFin_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFechaFin.ValueChanged
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 5)
    End Sub
    Private Sub dgvTipEstatus_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvTipEstatus.SelectionChanged
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 1)
    End Sub
    ''' <summary>
    ''' Builds a DataTable.Select expression from the form and produces the report. An example is
    ''' "CFECHAEX01 &gt;= '...' AND CFECHAEX01 &lt;= '...' AND CCODIGOC01 = 'X' AND (cvl_estado = 0
    ''' OR cvl_estado = 3)". bandera stays True until a status is selected; with no status selected,
    ''' no query or report is run.
    ''' </summary>
    Private Sub tstConsulta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstConsulta.Click
        Dim bandera As Boolean = True
        Try

            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo", 9)
            ' Moving focus away from the inputs raises their LostFocus, so a pending code lookup
            ' fills the name boxes before they are read.
            tstMenu.Focus()

            ' The bounds are the pickers' display text, written as quoted literals in the
            ' expression.
            Me.filtro = "CFECHAEX01 >= '" & Me.dtpFechaIni.Text & _
                        "' AND CFECHAEX01 <= '" & Me.dtpFechaFin.Text & _
                        "'"
            ' The client condition uses the typed code only when the name box shows that a lookup
            ' succeeded.
            If Me.txtNomCliente.Text > "" Or Me.txtNomCliente.Text = CStr("(Ninguno)") Then
                Me.filtro = Me.filtro & _
                            " AND CCODIGOC01 = '" & Trim(Me.txtCCliente.Text) & "'"
            End If
            If Me.txtNomProducto.Text > "" Or Me.txtNomProducto.Text = CStr("(Ninguno)") Then
                Me.filtro = Me.filtro & _
                            " AND CCODIGOP01 = '" & Trim(Me.txtCProducto.Text) & "'"
            End If
            ' The selected statuses are joined with OR inside one parenthesised group so they
            ' combine with the AND conditions as a single term.
            Me.filtro = Me.filtro & " AND ("
            For i As Integer = CInt("0") To dgvTipEstatus.RowCount - CInt("1") Step 1
                ' Only grid rows whose selec checkbox holds 1 add their hidden ident as a
                ' cvl_estado value.
                If dgvTipEstatus.Rows(i).Cells("selec").Value = CInt("1") Then
                    If bandera = True Then
                        Me.filtro = Me.filtro
                        bandera = False
                    Else
                        Me.filtro = Me.filtro & _
                                    " OR "
                    End If
                    Me.filtro = Me.filtro & _
                                "cvl_estado = " & _
                                dgvTipEstatus.Rows(i).Cells("ident").Value
                End If
            Next
            Me.filtro = Me.filtro & _
                        " )"
            ' The conflict option further keeps only lines whose CFECHAEX01 is not later than
            ' their fechaplan.
            If rdoPPConflicto.Checked = True Then
                Me.filtro = Me.filtro & _
                            " AND cfechaex01 <= fechaplan"
            End If
            If bandera = False Then
                Me.rowsPedPenFiltro = dttPedPendientes.Select(Me.filtro)
                If Me.rowsPedPenFiltro.Count = 0 Then
                    ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "No se encontrarón pedidos con los filtros solicitados", 6)
                    Exit Sub
                End If


                ' RealizaReporte fills the typed report table, which becomes the data source of
                ' RPTPedidosPen.rdlc together with the company name and the date range parameters.
                Dim tmp As New DtsReportes
                RealizaReporte(tmp, Me.rowsPedPenFiltro, 2)

                Dim objArchivoLdrc As New FrmReportes02("RPTPedidosPen.rdlc", "dtsReportes_dttReportes", tmp.Tables(0), "DtsReportes_dttImagen", Nothing)
                objArchivoLdrc.addParametros("nomEmpresa", FrmPrincipal.PNomEmpresa)
                objArchivoLdrc.addParametros("fechaini", dtpFechaIni.Text)
                objArchivoLdrc.addParametros("fechafin", dtpFechaFin.Text)

                Dim RegM As New RegistroAdminPaq
                Dim Cad As String
                Cad = RegM.get_information_winpaq(0, OdbConnection.sTipoSistema)

                ' activaReporte is called repeatedly while it leaves OdbConnection.bErrorRep at 1;
                ' the flag is reset before each new attempt, and the loop ends the first time it
                ' is not 1.
                Do
                    ICLSDevuelveDts.activaReporte(objArchivoLdrc)

                    If OdbConnection.bErrorRep = CType("1", Byte) Then
                        OdbConnection.bErrorRep = CType("0", Byte)

                    Else

                        Exit Do

                    End If


                Loop While CType("0", Byte) = CType("0", Byte)

                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Proceso terminado... Puede continuar", 1)
            Else
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Debe seleccionar por lo menos un estado a incluir.", 10)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Copies each filtered row into a new dttReportes row, mapping the order columns to
    ''' Col1..Col20 in the order the report expects.
    ''' </summary>
    Private Sub RealizaReporte(ByRef temporal As DtsReportes, ByVal rowfiltro() As DataRow, Optional ByVal b As Integer = 0)
        For i As Integer = 0 To rowfiltro.Count - CInt("1") Step 1
            Dim filaNueva As DtsReportes.dttReportesRow = temporal.dttReportes.NewdttReportesRow
            filaNueva.Col1 = Convert.ToString(rowfiltro(i)("ccodigoc01").ToString)
            filaNueva.Col2 = Convert.ToString(rowfiltro(i)("crazonso01").ToString)
            filaNueva.Col3 = Convert.ToString(rowfiltro(i)("cfolio").ToString)
            filaNueva.Col4 = Convert.ToDateTime(rowfiltro(i)("cfecha").ToString).Date
            filaNueva.Col5 = Convert.ToString(rowfiltro(i)("estado").ToString)
            filaNueva.Col6 = Convert.ToString(rowfiltro(i)("ctextoex01").ToString)
            filaNueva.Col7 = Convert.ToString(rowfiltro(i)("ccodigop01").ToString)
            filaNueva.Col8 = Convert.ToString(rowfiltro(i)("cnombrep01").ToString)

            ' A blank value or the text "12:00:00 a.m." is shown as empty; CStr gives time-only
            ' text like this for a Date that has no date part.
            If Trim(rowfiltro(i)("fecha_cli").ToString) = "" Then
                filaNueva.Col9 = ""
            ElseIf CStr(rowfiltro(i)("fecha_cli")) = "12:00:00 a.m." Then
                filaNueva.Col9 = ""
            Else
                filaNueva.Col9 = rowfiltro(i)("fecha_cli")
            End If

            If Trim(rowfiltro(i)("cfechaex01").ToString) = "" Then
                filaNueva.Col10 = ""
            Else
                filaNueva.Col10 = rowfiltro(i)("cfechaex01")
            End If

            ' Col11 and its warning Col20 follow the same empty-date rule using the planned final
            ' date.
            If Trim(rowfiltro(i)("ffinalp").ToString) = "" Then
                filaNueva.Col11 = ""
                filaNueva.Col20 = ""
            ElseIf CStr(rowfiltro(i)("ffinalp")) = "12:00:00 a.m." Then
                filaNueva.Col11 = ""
                filaNueva.Col20 = ""
            Else
                filaNueva.Col11 = rowfiltro(i)("ffinalp")
                ' The warning is set when the delivery date is not later than the planned final
                ' date, e.g. equal dates produce it.
                If (CDate(rowfiltro(i)("cfechaex01").ToString) > CDate(rowfiltro(i)("ffinalp").ToString)) = False Then
                    filaNueva.Col20 = "¡ATENCIÓN! La fecha de entrega es menor o igual a la de planeación."
                Else
                    filaNueva.Col20 = ""
                End If

            End If

            filaNueva.Col12 = Convert.ToString(rowfiltro(i)("clientepro").ToString)
            ' FormatNumber arguments are decimals, leading digit, parentheses for negatives and
            ' digit grouping. Ordered units use 2 decimals with grouping, billed 3 and reserved 5
            ' (both with parentheses), and pending 4 without grouping.
            filaNueva.Col13 = Convert.ToString(FormatNumber(rowfiltro(i)("cunidades"), 2, TriState.False, TriState.False, TriState.True))
            filaNueva.Col14 = Convert.ToString(FormatNumber(rowfiltro(i)("facturado"), 3, TriState.False, TriState.True, TriState.True))
            filaNueva.Col15 = Convert.ToString(FormatNumber(rowfiltro(i)("reservado"), 5, TriState.False, TriState.True, TriState.True))
            filaNueva.Col16 = Convert.ToString(FormatNumber(rowfiltro(i)("cunidade03"), 4, TriState.False, TriState.False, TriState.False))
            filaNueva.Col17 = Convert.ToString(rowfiltro(i)("cobserva01").ToString)
            ' The movement number is divided by 100 with floating division, so 250 appears as 2.5.
            filaNueva.Col18 = Convert.ToString(CInt(rowfiltro(i)("CNUMEROM01").ToString) / 100)
            filaNueva.Col19 = Convert.ToString(rowfiltro(i)("retraso").ToString)

            temporal.dttReportes.AdddttReportesRow(filaNueva)
        Next
    End Sub
End Class
End Namespace
