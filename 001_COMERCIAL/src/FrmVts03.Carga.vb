' Loads pending sales-order lines for partial product shipments and shows them in two grids: one
' row per order, and the lines of the selected order. On load the form picks one of two database
' schemas by sTipoSistema, reads the price decimals and server date to set up its fields, locks
' the controls and starts a background worker. CargarDatos fetches every line of the tracked
' orders into dttTodosDatos in one query, and the other loaders filter that table in memory.
' CargarPedidos groups it by order and then calls CargarDetalles for the current order.
' CargarDetalles goes back to the database only for a company key and the quantities already
' shipped per line, and drops lines with nothing left to send.
Imports System.ComponentModel

Namespace COMERCIAL
Partial Public Class FrmVts03
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prepares connection, formats and date limits, then hands the slow loading to
    ''' BackgroundWorker1 so the form can paint while data is read.
    ''' </summary>
    Private Sub FRMVTS03_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        rutactual = FrmPrincipal.PRutaEmpresa
        If sTipoSistema = "AdminPAQ" Then
            ' For AdminPAQ the company path is cut at its last backslash, keeping the parent
            ' folder, e.g. "C:\Data\Emp1" gives "C:\Data".
            rutatemp = Mid(rutactual, 1, rutactual.LastIndexOf("\"))
        Else
            ' The host system keeps its users (tbl00001tk, read with the key of a delivery-date
            ' change) in CompacWAdmin, as FrmGen10 reads them.
            rutatemp = "CompacWAdmin"
        End If
        ' The connection must exist before any ICLSDevuelveDts call below, because those calls
        ' read the database.
        CreaConnection(rutactual, sTipoSistema)
        lblEstado.Text = ""

        ICLSConfiguraControl.InicializaForm(Me, "Envíos Parciales de Producto")

        ' Both branches read the number of decimals used for sale prices, each from the parameter
        ' table of its own schema.
        If sTipoSistema = "AdminPAQ" Then
            decim = ICLSDevuelveDts.DevuelveValor(" cdecimal02 ", " mgw10000 ", "", "S")
        Else
            decim = ICLSDevuelveDts.DevuelveValor("CDECIMALESPRECIOVENTA", "admParametros", "", "S")
        End If

        ' Shows zero with the configured decimals, e.g. decim 2 gives "0.00".
        txtDPrecio.Text = FormatNumber(0.0, decim, TriState.True, TriState.UseDefault, TriState.UseDefault)

        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo", 3)

        ' Uses the server's date, not the local clock, so every workstation gets the same limits.
        Dim fechahoy As Date = ICLSLlenaControl.FechaServer.Date
        ' The partial-delivery date cannot be earlier than two days after today; for server date
        ' 10 the picker starts at 12, and it is preset to that minimum.
        dtpDFechaEP.MinDate = DateAdd("d", 2, fechahoy)
        dtpDFechaEP.Text = DateAdd("d", 2, fechahoy)

        ' The change date may be today but not earlier.
        dtpFechaCam.MinDate = fechahoy

        ' Controls are locked before the worker starts so the user cannot act on a half-loaded
        ' form.
        ICLSLlenaControl.BloqueaControl(Me, True)

        BackgroundWorker1.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Releases the five background workers when the window handle goes away.
    ''' </summary>
    Private Sub FRMVTS03_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
        BackgroundWorker1.Dispose()
        BackgroundWorker2.Dispose()
        BackgroundWorker3.Dispose()
        BackgroundWorker4.Dispose()
        BackgroundWorker5.Dispose()
    End Sub

    ''' <summary>
    ''' Reads in one query every line of every order that SEGUIMIENTO lists with state 10, 20, 21 or
    ''' 22, and stores it in dttTodosDatos for the in-memory grouping done later. Only documents of
    ''' concept 2 that are not cancelled and still have more than 0.010 pending units join. A
    ''' movement with no such document gets nulls from the LEFT JOIN, and the INNER JOIN to clients
    ''' on the document's client id then drops it. Each line also brings client, price-list,
    ''' planned-date and unit-of-measure data.
    ''' </summary>
    Private Sub CargarDatos()
        Try
            Dim dtsEntrada As New DataSet
            If sTipoSistema = "AdminPAQ" Then
                dtsEntrada = ICLSDevuelveDts.DevuelveDTS("MGW10008.CFOLIO,MGW10008.CRAZONSO01,MGW10008.CUNIDADE01," & _
                                                         "MGW10008.CTEXTOEX01,MGW10008.CIDCLIEN01,MGW10008.CIDDOCUM01," & _
                                                         "MGW10005.CCODIGOP01,MGW10005.CNOMBREP01,MGW10010.CUNIDADES," & _
                                                         "MGW10010.CFECHAEX01,MGW10005.CIDPRODU01,MGW10010.CIDMOVIM01," & _
                                                         "MGW10010.CUNIDADE03,MGW10002.CTEXTOEX02,MGW10002.CTEXTOEX03," & _
                                                         "MGW10002.cimporte03,MGW10008.CBANDATO01,LISTA.CLIENTEPRO, " & _
                                                         "MGW10005.CTEXTOEX01 AS FORMAEMP,MGW10005.CIMPORTE01,MGW10008.CFECHA," & _
                                                         "MGW10010.CPRECIO AS PRECIO,LEFT(MGW10008.COBSERVA01,250) AS COBSERVA01, LEFT(MGW10010.COBSERVA01,250) AS OBSERVAPARTIDA," & _
                                                         "MGW10002.CCODIGOC01,FC.fechaplan, UM.CNOMBREU01 AS unidadmedida",
                                                         "MGW10005 INNER JOIN MGW10010 ON MGW10005.CIDPRODU01=MGW10010.CIDPRODU01 " & _
                                                         "LEFT JOIN MGW10008 ON (MGW10008.CIDDOCUM01=MGW10010.CIDDOCUM01 AND MGW10008.CIDCONCE01=2 " & _
                                                         "AND MGW10008.CCANCELADO=0 AND MGW10008.CUNIDADE01>.010) " & _
                                                         "INNER JOIN MGW10002 ON MGW10002.CIDCLIEN01=MGW10008.CIDCLIEN01 " & _
                                                         "LEFT JOIN LISTA ON MGW10008.CIDCLIEN01=LISTA.CIDCLIEN01 AND MGW10010.CIDPRODU01=LISTA.CIDPRODU01 " & _
                                                         "LEFT JOIN fecha_cliente FC ON MGW10010.CIDMOVIM01 = FC.CIDMOVIM01 " & _
                                                         "LEFT JOIN MGW10026 UM ON UM.CIDUNIDAD = MGW10005.CIDUNIDA01",
                                                         "WHERE MGW10008.CFOLIO IN (SELECT Seg.CFOLIO FROM SEGUIMIENTO Seg WHERE Seg.ESTADO=20 OR Seg.ESTADO=21 OR Seg.ESTADO=22 OR Seg.ESTADO=10 GROUP BY Seg.CFOLIO) " & _
                                                         "ORDER BY MGW10008.CFOLIO", 0)
            Else
                ' Uses the same query on the other schema, aliasing each column to the AdminPAQ
                ' name so CargarPedidos and CargarDetalles can read either result with the same
                ' column names.
                dtsEntrada = ICLSDevuelveDts.DevuelveDTS("admDocumentos.CFOLIO,admDocumentos.CRAZONSOCIAL as CRAZONSO01,admDocumentos.CUNIDADESPENDIENTES as CUNIDADE01," & _
                                                     "admDocumentos.CTEXTOEXTRA1 as CTEXTOEX01,admDocumentos.CIDCLIENTEPROVEEDOR as CIDCLIEN01," & _
                                                     "admDocumentos.CIDDOCUMENTO as CIDDOCUM01,admProductos.CCODIGOPRODUCTO as CCODIGOP01," & _
                                                     "admProductos.CNOMBREPRODUCTO as CNOMBREP01,admMovimientos.CUNIDADES as CUNIDADES," & _
                                                     "admMovimientos.CFECHAEXTRA as CFECHAEX01,admProductos.CIDPRODUCTO as CIDPRODU01," & _
                                                     "admMovimientos.CIDMOVIMIENTO as CIDMOVIM01,admMovimientos.CUNIDADESPENDIENTES as CUNIDADE03," & _
                                                     "admClientes.CTEXTOEXTRA2 as CTEXTOEX02,admClientes.CTEXTOEXTRA3 as CTEXTOEX03," & _
                                                     "admClientes.CIMPORTEEXTRA3 as cimporte03,admDocumentos.CBANDATOSENVIO as CBANDATO01,LISTA.CLIENTEPRO," & _
                                                     "admProductos.CTEXTOEXTRA1 AS FORMAEMP,admProductos.CIMPORTEEXTRA1 as CIMPORTE01,admDocumentos.CFECHA," & _
                                                     "admMovimientos.CPRECIO AS PRECIO,admDocumentos.COBSERVACIONES as COBSERVA01,admMovimientos.COBSERVAMOV as OBSERVAPARTIDA," & _
                                                     "admClientes.CCODIGOCLIENTE as CCODIGOC01,FC.fechaplan, UM.CNOMBREUNIDAD AS unidadmedida",
                                                     "admProductos INNER JOIN admMovimientos ON admProductos.CIDPRODUCTO=admMovimientos.CIDPRODUCTO " & _
                                                     "LEFT JOIN admDocumentos ON (admDocumentos.CIDDOCUMENTO=admMovimientos.CIDDOCUMENTO AND admDocumentos.CIDCONCEPTODOCUMENTO=2 " & _
                                                     "AND admDocumentos.CCANCELADO=0 AND admDocumentos.CUNIDADESPENDIENTES>.010) " & _
                                                     "INNER JOIN admClientes ON admClientes.CIDCLIENTEPROVEEDOR=admDocumentos.CIDCLIENTEPROVEEDOR " & _
                                                     "LEFT JOIN LISTA ON admDocumentos.CIDCLIENTEPROVEEDOR=LISTA.CIDCLIEN01 AND admMovimientos.CIDPRODUCTO=LISTA.CIDPRODU01 " & _
                                                     "LEFT JOIN fecha_cliente FC ON admMovimientos.CIDMOVIMIENTO = FC.CIDMOVIM01 " & _
                                                     "LEFT JOIN admUnidadesMedidaPeso UM ON UM.CIDUNIDAD = admProductos.CIDUNIDADBASE",
                                                     "WHERE admDocumentos.CFOLIO IN (SELECT Seg.CFOLIO FROM SEGUIMIENTO Seg WHERE Seg.ESTADO=20 OR Seg.ESTADO=21 OR Seg.ESTADO=22 OR Seg.ESTADO=10 GROUP BY Seg.CFOLIO) " & _
                                                     "ORDER BY admDocumentos.CFOLIO", 0)
            End If
            'Envio Parcial de Producto

            dttTodosDatos = dtsEntrada.Tables(0)
        Catch ex As Exception
            ' On failure only the message is shown, and dttTodosDatos keeps whatever it held
            ' before.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub tstSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Groups dttTodosDatos into one row per order for dgvPedidos, then shows the header of the
    ''' current order and loads its lines.
    ''' </summary>
    Private Sub CargarPedidos()

        ' datCargados stays 0 if anything below throws, and becomes 1 only after the whole load
        ' succeeds.
        datCargados = 0

        Try
            ' The group key holds every header field, not just the folio. An order whose lines
            ' differed in any of those fields would appear once per distinct combination.
            Dim consultaPedidos = From files In dttTodosDatos
                                  Group By folio = files.Field(Of Object)("CFOLIO"),
                                           nombre = files.Field(Of String)("CRAZONSO01"),
                                           CUNIDADE01_x = files.Field(Of Object)("CUNIDADE01"),
                                           CTEXTOEX01_x = files.Field(Of Object)("CTEXTOEX01"),
                                           CIDCLIEN01_x = files.Field(Of Object)("CIDCLIEN01"),
                                           CIDDOCUM01_x = files.Field(Of Object)("CIDDOCUM01"),
                                           CFECHA_x = files.Field(Of Object)("CFECHA"),
                                           COBSERVA01_x = files.Field(Of Object)("COBSERVA01"),
                                           CCODIGOC01_x = files.Field(Of Object)("CCODIGOC01") Into g = Group
                                  Select folioP = folio,
                                         nombreP = nombre,
                                         CUNIDADE01 = CUNIDADE01_x,
                                         CTEXTOEX01 = CTEXTOEX01_x,
                                         CIDCLIEN01 = CIDCLIEN01_x,
                                         CIDDOCUM01 = CIDDOCUM01_x,
                                         CFECHA = CFECHA_x,
                                         COBSERVA01 = COBSERVA01_x,
                                         CCODIGOC01 = CCODIGOC01_x

            ' Binding through bsPedidos gives the grid one column per projected name (folioP,
            ' nombreP, ...), and the code below finds columns by those names.
            bsPedidos.DataSource = consultaPedidos.ToList()
            dgvPedidos.DataSource = bsPedidos

            ' With no orders nothing is hidden, no header is shown and no lines are loaded,
            ' because CurrentRow would be Nothing.
            If dgvPedidos.Rows.Count > 0 Then
                dgvPedidos.Columns("CUNIDADE01").Visible = False
                dgvPedidos.Columns("CTEXTOEX01").Visible = False
                dgvPedidos.Columns("CIDCLIEN01").Visible = False
                dgvPedidos.Columns("CIDDOCUM01").Visible = False
                dgvPedidos.Columns("CFECHA").Visible = False
                dgvPedidos.Columns("COBSERVA01").Visible = False
                dgvPedidos.Columns("CCODIGOC01").Visible = False
                ICLSLlenaControl.TrimDataGridView(dgvPedidos)

                ' Passes date, client code, name, extra text, observations and folio of the
                ' current order, in that order, to MostrarDatosPedido.
                Dim indice As Short = dgvPedidos.CurrentRow.Index
                MostrarDatosPedido(Trim(dgvPedidos.Item(dgvPedidos.Columns("CFECHA").Index, indice).Value),
                                   Trim(dgvPedidos.Item(dgvPedidos.Columns("CCODIGOC01").Index, indice).Value),
                                   Trim(dgvPedidos.Item(dgvPedidos.Columns("nombreP").Index, indice).Value),
                                   Trim(dgvPedidos.Item(dgvPedidos.Columns("CTEXTOEX01").Index, indice).Value),
                                   Trim(dgvPedidos.Item(dgvPedidos.Columns("COBSERVA01").Index, indice).Value),
                                   Trim(dgvPedidos.Item(dgvPedidos.Columns("folioP").Index, indice).Value))
                ' Loads the lines for the same current row, so it must run after the grid is
                ' bound.
                CargarDetalles()
            End If

            datCargados = 1
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Fills dgvDetallesP with the lines of the order selected in dgvPedidos. It drops lines with
    ''' no pending units and lines whose total units are already covered by shipments in
    ''' MOV_EMBARQUE, and labels each remaining line.
    ''' </summary>
    Private Sub CargarDetalles()

        ' Any failure leaves datCargados at 0, and 3 marks a completed detail load.
        datCargados = 0

        ' Clears the entries grid by binding an empty copy of the table schema, so the columns
        ' survive while the previous order's rows vanish.
        If dgvEntregasP.Rows.Count > 0 Then
            Dim tempDt As DataTable = dttDatosEntregasP.Clone
            dgvEntregasP.DataSource = tempDt
            dttDatosEntregasP = Nothing
        End If

        Try

            Dim f As String = ""
            Dim folio As String = ""
            Dim sucursal As Integer

            ' Needs a current order row; it reads the folio shown there.
            folio = Trim(dgvPedidos.Item(dgvPedidos.Columns("folioP").Index, dgvPedidos.CurrentRow.Index).Value)

            ' Takes the lines of that folio from the cached table in movement order. The
            ' projection keeps AdminPAQ column names, and FORMAEMP is exposed as CTEXTOEX01.
            Dim consultaDetalles = From files In dttTodosDatos Where
                                            files.Field(Of Object)("CFOLIO") = folio _
                                            Order By files.Field(Of Object)("CIDMOVIM01") _
                                            Select folioD = files.Field(Of Object)("CFOLIO"),
                                            codigoD = files.Field(Of String)("CCODIGOP01"),
                                            nombreD = files.Field(Of String)("CNOMBREP01"),
                                            unidD = files.Field(Of Object)("CUNIDADES"),
                                            fechaD = files.Field(Of Date)("CFECHAEX01"),
                                            fechaplan = files.Field(Of Object)("fechaplan"),
                                            CIDPRODU01 = files.Field(Of Object)("CIDPRODU01"),
                                            CIDMOVIM01 = files.Field(Of Object)("CIDMOVIM01"),
                                            CUNIDADE03 = files.Field(Of Object)("CUNIDADE03"),
                                            CTEXTOEX02 = files.Field(Of Object)("CTEXTOEX02"),
                                            CTEXTOEX03 = files.Field(Of Object)("CTEXTOEX03"),
                                            CBANDATO01 = files.Field(Of Object)("CBANDATO01"),
                                            CLIENTEPRO = files.Field(Of Object)("CLIENTEPRO"),
                                            CTEXTOEX01 = files.Field(Of Object)("FORMAEMP"),
                                            CIMPORTE01 = files.Field(Of Object)("CIMPORTE01"),
                                            COBSERVA01 = files.Field(Of Object)("COBSERVA01"),
                                            CIDCLIEN01 = files.Field(Of Object)("CIDCLIEN01"),
                                            CIDDOCUM01 = files.Field(Of Object)("CIDDOCUM01"),
                                            OBSERVAPARTIDA = files.Field(Of String)("OBSERVAPARTIDA"),
                                            PRECIO = files.Field(Of Object)("PRECIO"),
                                            unidadmedida = files.Field(Of String)("unidadmedida"),
                                            porcentaje = files.Field(Of Object)("cimporte03")


            ' No column named "folio" is projected here, so the "folio" column written in the loop
            ' below is one the grid has beyond the bound ones.
            bsDetalles.DataSource = consultaDetalles.ToList()
            dgvDetallesP.DataSource = bsDetalles

            If dgvDetallesP.Rows.Count > 0 Then
                dgvDetallesP.Columns("folioD").Visible = False
                dgvDetallesP.Columns("CIDPRODU01").Visible = False
                dgvDetallesP.Columns("CIDMOVIM01").Visible = False
                dgvDetallesP.Columns("CUNIDADE03").Visible = False
                dgvDetallesP.Columns("CTEXTOEX02").Visible = False
                dgvDetallesP.Columns("CTEXTOEX03").Visible = False
                dgvDetallesP.Columns("CBANDATO01").Visible = False
                dgvDetallesP.Columns("CLIENTEPRO").Visible = False
                dgvDetallesP.Columns("CTEXTOEX01").Visible = False
                dgvDetallesP.Columns("CIMPORTE01").Visible = False
                dgvDetallesP.Columns("COBSERVA01").Visible = False
                dgvDetallesP.Columns("CIDCLIEN01").Visible = False
                dgvDetallesP.Columns("CIDDOCUM01").Visible = False
                dgvDetallesP.Columns("OBSERVAPARTIDA").Visible = False
                dgvDetallesP.Columns("PRECIO").Visible = False
                dgvDetallesP.Columns("porcentaje").Visible = False
                dgvDetallesP.Columns("unidadmedida").Visible = False
            End If

            f = ""
            ' Key of the company concept (ident 3, document type 1000). It is both appended to
            ' each line label and used to filter MOV_EMBARQUE by EMPRESA.
            f = Trim(ICLSDevuelveDts.DevuelveValor("TK.Clave", "tblconceptostk TK",
                                                                            "WHERE TK.ident = 3 and TK.ctipodoc = 1000", "S"))

            ' Line counter for the label suffix, starting at 3.
            sucursal = 3

            ' The limit is recomputed as rows are removed, so the loop never reads past the
            ' shrinking grid. i is Int16, so more than 32767 rows would overflow it.
            Dim limite As Integer = dgvDetallesP.Rows.Count - 1
            Dim i As Int16 = 0

            ' After a RemoveAt, both i and limite drop by one, and the i + 1 at the end returns to
            ' the same index, which now holds the next row.
            Do While i <= limite

                ' Label is folio, key, "0" and counter, e.g. folio 1520, key "X", counter 3 gives
                ' "1520X03". At counter 10 it becomes "1520X010".
                dgvDetallesP.Item(dgvDetallesP.Columns("folio").Index, i).Value = dgvDetallesP.Item(dgvDetallesP.Columns("folioD").Index, i).Value & f & "0" & sucursal

                ' valor01 is the line's pending units and valor02 its total units. Both are
                ' compared and subtracted as numbers through implicit conversion.
                Dim valor01 As String = Trim(dgvDetallesP.Item(dgvDetallesP.Columns("CUNIDADE03").Index, i).Value)

                Dim valor02 As String = Trim(dgvDetallesP.Item(dgvDetallesP.Columns("unidD").Index, i).Value)

                ' A line with zero or negative pending units is dropped without querying
                ' shipments.
                If valor01 <= 0 Then
                    dgvDetallesP.Rows.RemoveAt(i)
                    i = i - 1
                    limite = limite - 1
                Else

                    Dim IDMovimiento2 As String = Trim(dgvDetallesP.Item(dgvDetallesP.Columns("CIDMOVIM01").Index, i).Value)
                    Dim Ent_Cant As String = ""
                    ' Sums what earlier shipments took from this movement for the same company
                    ' key. Val keeps the id numeric and the key has its quotes doubled.
                    Ent_Cant = ICLSDevuelveDts.DevuelveValor("SUM(CANTIDAD)", "MOV_EMBARQUE", "WHERE MOVORIGEN = " & Val(IDMovimiento2) & _
                                                             " AND EMPRESA = '" & Replace(f, "'", "''") & "'", "S")

                    ' No shipment rows give an empty or NULL sum, which counts as zero shipped.
                    If Ent_Cant = "" Or Ent_Cant = "NULL" Then Ent_Cant = "0"

                    ' Remaining units are total units minus shipped, e.g. 10 ordered and 4 shipped
                    ' leaves 6 and keeps the line, while 10 shipped leaves 0 and drops it.
                    Dim resta As Double = valor02 - Ent_Cant

                    If resta <= 0 Then
                        dgvDetallesP.Rows.RemoveAt(i)
                        i = i - 1
                        limite = limite - 1
                    End If

                End If

                ' The counter also advances for dropped lines, so kept labels can skip numbers.
                sucursal = sucursal + 1
                i = i + 1

            Loop

            ' Selection is cleared so no line looks chosen until the user picks one.
            If dgvDetallesP.Rows.Count > 0 Then
                ICLSLlenaControl.TrimDataGridView(dgvDetallesP)
                dgvDetallesP.ClearSelection()
            Else
                ' Every line was dropped, so the form shows that the order is fully shipped or
                ' delivered and blanks the detail fields.
                pnlMensaje = 5
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "El pedido ya está embarcado o entregado en su totalidad", 10)
                MostrarDatosDetalle("", "", "", "", 0.0, "")
            End If

            ' Reached only when the whole detail load succeeds.
            datCargados = 3

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

End Class

End Namespace
