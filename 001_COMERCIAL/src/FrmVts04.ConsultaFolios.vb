' Shows the movement lines of an order picked in grdFolios, then loads the planning rows of a
' picked line. A click on grdFolios reads the order's state from seguimiento and, only when it
' equals ident_02, joins the preloaded dttPedidos and dttProductos into numbered rows of
' grdPartidas. The Analizar button checks the selected line against PLANEA_PRODUCCION, locks the
' form and hands the line's key to bgwExplosion, whose DoWork fills dttEstrucProducto; the
' completion handler builds grdExplosion from that table and unlocks the form.
Imports Interop
Imports ExcelApp = Microsoft.Office.Interop.Excel
Imports System.ComponentModel

Namespace COMERCIAL
Partial Public Class FrmVts04
    Inherits System.Windows.Forms.Form

#Region "Declaración de variables de procesamiento"
    ' The estatus argument of DevuelveDTS for the order-state and planning queries (DevuelveDTS does
    ' not read it), and the row count under which no line is selected.
    Const BaseIntelisis As Byte = 0
    Const BasePtp As Byte = 0
    Const SinPartidas As Integer = 0
#End Region

#Region "Manda llamar al formulario de consulta de folios"

    Private Sub grdFolios_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdFolios.CellClick
    ' PROPOSITO:        consultar ordenes de produccion y búsqueda de codigo
    ' CREACION:         2009.06.03 
    ' FECHA MODIFICA:   12.ENERO.2011

    ' limpiar controles del formulario 

        Try

            ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "", flagToNothing)
            ' limpia pantalla
            LimpiaPantalla()

            ' seleccion elemento actual de la grilla (orden)
            Dim VAR_folio As Double

            ' The folio is read as Double to match the CFOLIO grouping key used when the grid was
            ' loaded; it goes unquoted into the state query and is compared with CFOLIO in the
            ' line query.
            VAR_folio = grdFolios.CurrentRow.Cells("grdFolio").Value

            ' Lee el cliente y consulta el folio seleccionado en pantalla
            txtcliente.Text = Trim(grdFolios.SelectedCells(2).Value)

            ' Verificar si esta o no orden debe de ser tratado por el formulario de Explosión.

            Dim dtEstadoPedido As DataTable
            ' If several tracking rows of this folio match, only the first row read below decides
            ' the state.
            dtEstadoPedido = ICLSDevuelveDts.DevuelveDTS("Clave, Ident", "tblconceptostk TC inner join seguimiento S on TC.ident=S.estado", " where S.cFolio=" & VAR_folio & " and ctipodoc=" & My.Resources.ident_01, BaseIntelisis).Tables(0)

            ' With no tracking row the label is blanked and the state set to 0 before the
            ' comparison below.
            If dtEstadoPedido.Rows.Count > 0 Then

                lblEstadoM.Text = Trim(dtEstadoPedido.Rows(0)("Clave"))
                IestadoPedido = dtEstadoPedido.Rows(0)("Ident")

            Else
                lblEstadoM.Text = ""
                IestadoPedido = 0
            End If

            If IestadoPedido = My.Resources.ident_02 Then

                ' The inner join keeps only movements whose product is in dttProductos, so an
                ' order that got no movement from the load's LEFT JOIN gets no lines, and a
                ' product with several conversion rows gives one line per row. Ordering by
                ' CIDMOVIM01 makes the line numbers follow the movement order.
                queryPartidas = From Partidas In dttPedidos _
                                Join Producto In dttProductos _
                                On Partidas.Item("CIDPRODU01") Equals Producto.Item("CIDPRODU01") _
                                Where Partidas.Item("CFOLIO") = VAR_folio _
                                Order By Partidas.Item("CIDMOVIM01") Ascending _
                                Select CFOLIO = Partidas.Field(Of Object)("CFOLIO"), _
                                       CCODIGOP01 = Producto.Field(Of Object)("CCODIGOP01"), _
                                       CNOMBREP01 = Producto.Field(Of Object)("CNOMBREP01"), _
                                       CUNIDADE03 = Partidas.Field(Of Object)("CUNIDADE03"), _
                                       CFECHAEX01 = Partidas.Field(Of Object)("CFECHAEX01"), _
                                       CIDPRODU01 = Producto.Field(Of Object)("CIDPRODU01"), _
                                       CIDMOVIM01 = Partidas.Field(Of Object)("CIDMOVIM01"), _
                                       EXPLOSION = Partidas.Field(Of Object)("EXPLOSION"), _
                                       CIDDOCUM01 = Partidas.Field(Of Object)("CIDDOCUM01"), _
                                       COBSERVA01 = Partidas.Field(Of Object)("COBSERVA01"), _
                                       CIDUNIDA01 = Producto.Field(Of Object)("CIDUNIDA01")

                ' Rows.Add appends, so vCve matches the new row's index only when grdPartidas
                ' holds no rows before the loop.
                Dim vCve As Integer = 0
                Dim vCeros As String = "0"

                For Each partida As Object In queryPartidas

                    grdPartidas.Rows.Add()

                    'ALINEA NUMERO DE LINEA
                    If (vCve + 1).ToString.Length < 2 Then
                        vCeros = "0"
                        vCeros = vCeros + (vCve + 1).ToString
                    Else
                        vCeros = ""
                        vCeros = vCve + 1
                    End If

                    grdPartidas.Rows(vCve).Cells("GrdOrden").Value = CStr(partida.CFOLIO) & etiquetaEmpresa & vCeros
                    grdPartidas.Rows(vCve).Cells("GrdCodigo").Value = Trim(partida.CCODIGOP01)
                    grdPartidas.Rows(vCve).Cells("GrdNombre").Value = Trim(partida.CNOMBREP01)
                    grdPartidas.Rows(vCve).Cells("GrdUnidades").Value = CDbl(partida.CUNIDADE03)
                    grdPartidas.Rows(vCve).Cells("GrdFechaE").Value = partida.CFECHAEX01
                    grdPartidas.Rows(vCve).Cells("CIDPRODU01").Value = partida.CIDPRODU01
                    grdPartidas.Rows(vCve).Cells("CIDMOVIM01").Value = partida.CIDMOVIM01

                    ' A line with zero units is never marked for explosion, whatever its EXPLOSION
                    ' value; the comparison with the text "0" relies on late-bound conversion.
                    If partida.CUNIDADE03 = "0" Then
                        grdPartidas.Rows(vCve).Cells("GrdExp").Value = False
                    Else
                        grdPartidas.Rows(vCve).Cells("GrdExp").Value = partida.EXPLOSION
                    End If
                    grdPartidas.Rows(vCve).Cells("CIDDOCUM012").Value = partida.CIDDOCUM01
                    grdPartidas.Rows(vCve).Cells("COBSERVA01").Value = partida.COBSERVA01
                    grdPartidas.Rows(vCve).Cells("CIDUNIDA01").Value = partida.CIDUNIDA01

                    vCve += 1
                Next

            Else
                ' El estado del pedido esta fuera del flujo
                ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "El folio se encuentra fuera del area de responsabilidad...", ErrorIcono)

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

#End Region

#Region "Explosión"

    Private Sub tstAnalizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstAnalizar.Click
    ' PROPOSITO:        Guardar las explosiones
    ' CREACION:         12.ENERO.2011   

        Try

            ' Needs at least one line in grdPartidas, that is more rows than SinPartidas.
            If grdPartidas.RowCount > SinPartidas Then
                cargarExplosion()
            Else
                ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "Seleccione un producto a explosionar ...", ErrorIcono)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub cargarExplosion()
    'PROPOSITO:         Ejecutar la explosion del producto
        'CREACION:          15.FEB.2011

        Try

            Dim vFolioPEx As String = grdPartidas.SelectedCells(1).Value        'obtiene el folio de planea produccion

            existeExplosion = 0

            ' The grid is emptied here on the UI thread, before the worker starts, because the
            ' completion handler adds rows from index 0.
            grdExplosion.Rows.Clear()
            ' Muestra las observaciones del producto seleccionado
            txtObservaciones.Text = Trim(grdPartidas.SelectedCells(10).Value)
            ' Single quotes are removed from the key before it goes inside the quoted literal; the
            ' worker runs only when DevuelveBand returns 2, and any other value only shows the
            ' warning.
            existeExplosion = ICLSDevuelveDts.DevuelveBand("ident", "planea_produccion", " where alltrim(str(orden))+alltrim(folio)='" & Replace(vFolioPEx, "'", "") & "'")

            If existeExplosion = 2 Then
                ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "Espere un momento... Proceso activo", PedidoIcono)
                ICLSLlenaControl.BloqueaControl(Me, True)
                ' The key travels as the worker argument, so DoWork never reads the grid; the form
                ' stays locked until the completion handler's Finally.
                bgwExplosion.RunWorkerAsync(vFolioPEx)

            Else
                ICLSLlenaControl.Mensaje(Mensajes, Mensaje, "Folio no explosionado ... ", AdvertenciaIcono)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on a worker thread and only fills dttEstrucProducto; an exception here is not caught
    ''' locally and reaches RunWorkerCompleted through e.Error.
    ''' </summary>
    Private Sub bgwExplosion_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwExplosion.DoWork
        'PROPOSITO:         Ejecuta el proceso de explosion en segundo plano
        'CREACION:          03.MAR.2011

        Dim vFolioPEx As String = CStr(e.Argument)        'obtiene el folio de planea produccion

        ' The aliases DISPONIBLE (0 for every row here), SALDO, COMP_MT and RH are the names the
        ' completion handler reads.
        dttEstrucProducto = ICLSDevuelveDts.DevuelveDTS("PROCESO,CANTIDAD,0 AS DISPONIBLE,RESERVADO,TOTALPROD AS SALDO,IDPRODU01,PADRE,CODIGO,CANTIDAD_U,SECCION AS COMP_MT,UNIDAD,RECHUMANO AS RH,SUFIJO,PRODUCTO,SALIDA_ACT,IDENT", "PLANEA_PRODUCCION", "WHERE ALLTRIM(STR(ORDEN))+ALLTRIM(FOLIO)='" & Replace(vFolioPEx, "'", "") & "'", BasePtp).Tables(0)

    End Sub

#End Region

End Class
End Namespace
