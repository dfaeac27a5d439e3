' Lets the user pick order lines that still have free production-planning rows and bind those rows
' to a grouping folio, which is kept in planea_produccion.movdestino, where 0 means no grouping. A
' BackgroundWorker saves or deletes groupings through GuardaAgrupacion or a direct UPDATE, then
' reloads the free lines into dttDatos. dttTodosPedidos is the working copy of dttDatos, extended
' by CargaAgrupacion with an opened grouping's lines; its Agregar column marks the lines the user
' has chosen. Checking or unchecking a line calls getPedidosAgrupados, which sums the chosen lines
' by product, loads their planning components and colours the shared ones into numbered groups.
' The flags isNewPedido and isEdited, together with folioPedido, decide which component query and
' which save run.
Imports System.Data.SqlClient
Imports COMERCIAL.CLSCargaDatos
Imports COMERCIAL.CLSSentencias_SQL
Imports COMERCIAL.CLSConsultas

Namespace COMERCIAL
Partial Public Class FRMPLN05
    Inherits Form

    ''' <summary>
    ''' Rebuilds dgvAgrupado and dgvComponentes from the checked rows of dttTodosPedidos and refills
    ''' the fields componentesAgrupados, productosAgrupados and listaPadres with this run's result.
    ''' Any exception inside the Try is shown in a message box and leaves the grids as far as they
    ''' had been filled.
    ''' </summary>
    Public Sub getPedidosAgrupados()
        dgvAgrupado.Rows.Clear()
        dgvComponentes.Rows.Clear()
        ' With no checked line, rows is empty, documentosQuery stays empty and only the cleared
        ' grids remain.
        Dim rows() As DataRow = dttTodosPedidos.Select("Agregar=true")

        Try
            ' Groups the checked lines by product code and name. For each product, documentos
            ' keeps every line's MOVIMIENTO, unidades adds the units, and cliente and MOrdenes
            ' join client names and order folios with ", ". Example: two lines of one product from
            ' orders 5 and 8, with 3 and 2 units, give MOrdenes "5, 8" and unidades 5.
            Dim pedidosJoin = From row In rows
                              Group row By codigo = row.Field(Of String)("codigo"),
                              Nombre = row.Field(Of String)("nombre") Into grupo = Group
                              Select codigo, Nombre, documentos = grupo.Select(Function(xr)
                                                                                   Dim suma As Decimal
                                                                                   suma = xr.Field(Of Decimal)("MOVIMIENTO")
                                                                                   Return suma
                                                                               End Function).ToArray(),
                                                                     unidades = grupo.Sum(Function(r) r.Field(Of Double)("unidades")),
                                                                     cliente = String.Join(", ", grupo.Select(Function(xr)
                                                                                                                  Dim cliente As String
                                                                                                                  cliente = (xr.Field(Of String)(
                                                                                                                             "cliente").Trim)
                                                                                                                  Return cliente
                                                                                                              End Function).ToArray()),
                                                                     MOrdenes = String.Join(", ", grupo.Select(Function(xr)
                                                                                                                   Dim valorFolio As String
                                                                                                                   valorFolio = (xr.Field(Of Double)("folio").ToString)
                                                                                                                   Return valorFolio
                                                                                                               End Function).ToArray())


            ' documentosQuery is a field that is rebuilt on each call from every movement of every
            ' product. Movements 10 and 12 give " cidmovim01=10 Or cidmovim01=12", which is pasted
            ' into the WHERE clauses below.
            documentosQuery = ""
            For Each documentoCliente In pedidosJoin
                ' One row per product: its order folios, code, name, summed units and clients.
                dgvAgrupado.Rows.Add(documentoCliente.MOrdenes.Trim(), documentoCliente.codigo.Trim, documentoCliente.Nombre.Trim, documentoCliente.unidades, documentoCliente.cliente.Trim)

                For i As Integer = 0 To documentoCliente.documentos.Length - 1
                    ' Only the first term is written without Or, so the text forms a valid chain
                    ' of alternatives.
                    If documentosQuery = "" Then
                        documentosQuery = documentosQuery & " cidmovim01=" & CStr(documentoCliente.documentos(i))
                    Else
                        documentosQuery = documentosQuery & " Or cidmovim01=" & CStr(documentoCliente.documentos(i))
                    End If
                Next
            Next

            If (documentosQuery <> "") Then

                ' A new grouping takes only planning rows in sections 1 or 2 that belong to the
                ' chosen movements, have no grouping yet (movdestino 0) and have finicial equal to
                ' the literal shown, sorted by orden and folio. MGW10005 supplies each component's
                ' code.
                If isNewPedido = True Then
                    dttComponentes = ICLSdevuelveDTS.DevuelveDTS(
                                        "cidmovim01, padre, codigo, sufijo, orden, producto, folio, " _
                                        & "M5.CCODIGOP01 CodigoComponente, pp.Cnombrep01 DetalleComponente, " _
                                        & "Totalprod CantidadComponentes, proceso ProcesosComponentes, Idprodu01 ",
                                    "planea_produccion PP " _
                                    & "INNER JOIN MGW10005 M5 ON Idprodu01=CIDPRODU01",
                                    "WHERE (seccion=1 OR seccion=2) " _
                                    & "AND (" & documentosQuery & ") " _
                                    & "and movdestino=0 " _
                                    & "and finicial={ / / } " _
                                    & "order by orden, folio",
                                    0).Tables(0)

                ElseIf isEdited = True Then
                    ' An edited grouping also takes the rows that already carry its own folio, so
                    ' lines saved in it keep their components. With neither flag set, no query
                    ' runs and the code below works on the dttComponentes already held.
                    dttComponentes = ICLSdevuelveDTS.DevuelveDTS(
                                        "cidmovim01, padre, codigo, sufijo, orden, producto, folio, " _
                                        & "M5.CCODIGOP01 CodigoComponente, pp.Cnombrep01 DetalleComponente, " _
                                        & "Totalprod CantidadComponentes, proceso ProcesosComponentes, Idprodu01 ",
                                    "planea_produccion PP " _
                                    & "INNER JOIN MGW10005 M5 ON Idprodu01=CIDPRODU01",
                                    "WHERE (seccion=1 OR seccion=2) " _
                                    & "AND (" & documentosQuery & ") " _
                                    & "and (movdestino=0 or movdestino=" & folioPedido & ") " _
                                    & "and finicial={ / / } " _
                                    & "order by orden, folio",
                                    0).Tables(0)
                End If

                ' Groups component rows by component code and process, so a component used by
                ' several order lines or parents becomes one entry.
                Dim codigosJoin = From row In dttComponentes
                                  Group row By codigo = row.Field(Of String)("CodigoComponente"),
                                  proceso = row.Field(Of String)("ProcesosComponentes") Into grupo = Group
                                  Select codigo, proceso, grupo

                ' Builds one componenteAgrupado per entry. The arrays orden, folio, sufijo,
                ' padres, codigoP and cidmovim01 are filled in the same row order, so index i of
                ' each array describes the same planning row. The code below relies on this to go
                ' from a sufijo position to its codigo, padre and movement. agrupado is the row
                ' count, and idProducto 0 means the entry is in no colour group yet.
                componentesAgrupados = From codigoH In codigosJoin
                                       Select New componenteAgrupado With {.codigo = codigoH.codigo,
                                       .idProdu01 = codigoH.grupo.Select(Function(xr)
                                                                             Dim idProdu As Decimal
                                                                             idProdu = (xr.Field(Of Decimal)("Idprodu01"))
                                                                             Return idProdu
                                                                         End Function).First,
                                       .detalle = codigoH.grupo.First.Field(Of String)("DetalleComponente"),
                                       .producto = codigoH.grupo.First.Field(Of String)("producto"),
                                       .orden = codigoH.grupo.Select(Function(xr)
                                                                         Dim orden As Decimal
                                                                         orden = (xr.Field(Of Decimal)("orden"))
                                                                         Return orden
                                                                     End Function).ToArray(),
                                       .folio = codigoH.grupo.Select(Function(xr)
                                                                         Dim folio As String
                                                                         folio = (xr.Field(Of String)("folio"))
                                                                         Return folio
                                                                     End Function).ToArray(),
                                       .unidades = codigoH.grupo.Sum(Function(r) r.Field(Of Decimal)("CantidadComponentes")),
                                       .proceso = codigoH.proceso,
                                       .agrupado = codigoH.grupo.Count(),
                                       .sufijo = codigoH.grupo.Select(Function(xr)
                                                                          Dim sufijo As Decimal
                                                                          sufijo = (xr.Field(Of Decimal)("sufijo"))
                                                                          Return sufijo
                                                                      End Function).ToArray(),
                                       .padres = codigoH.grupo.Select(Function(xr)
                                                                          Dim padre As String
                                                                          padre = (xr.Field(Of String)("padre"))
                                                                          Return padre
                                                                      End Function).ToArray(),
                                       .codigoP = codigoH.grupo.Select(Function(xr)
                                                                           Dim codigo As String
                                                                           codigo = (xr.Field(Of String)("codigo"))
                                                                           Return codigo
                                                                       End Function).ToArray(),
                                       .idProducto = 0,
                                       .codigoPadre = "",
                                       .codigoEstructura = "",
                                       .Mfolios = String.Join(", ", codigoH.grupo.Select(Function(xr)
                                                                                             Dim valorFolio As String
                                                                                             valorFolio = (xr.Field(Of String)(
                                                                                           "folio").ToString)
                                                                                             Return valorFolio
                                                                                         End Function).ToArray()),
                                       .MOrdenes = String.Join(", ", codigoH.grupo.Select(Function(xr)
                                                                                              Dim valorFolio As String
                                                                                              valorFolio = (xr.Field(Of Decimal)("orden").ToString)
                                                                                              Return valorFolio
                                                                                          End Function).ToArray()),
                                       .Msufijo = String.Join(", ", codigoH.grupo.Select(Function(xr)
                                                                                             Dim valorFolio As String
                                                                                             valorFolio = (xr.Field(Of Decimal)(
                                                                                          "sufijo").ToString)
                                                                                             Return valorFolio
                                                                                         End Function).ToArray()),
                                       .Mpadres = String.Join(", ", codigoH.grupo.Select(Function(xr)
                                                                                             Dim valorFolio As String
                                                                                             valorFolio = (xr.Field(Of String)(
                                                                                           "padre").ToString)
                                                                                             Return valorFolio
                                                                                         End Function).ToArray()),
                                       .Mcodigop = String.Join(", ", codigoH.grupo.Select(Function(xr)
                                                                                              Dim valorFolio As String
                                                                                              valorFolio = (xr.Field(Of String)(
                                                                                           "codigo").ToString)
                                                                                              Return valorFolio
                                                                                          End Function).ToArray()),
                                       .folioProducto = "",
                                       .ordenProducto = 0D,
                                       .cidmovim01 = codigoH.grupo.Select(Function(xr)
                                                                              Dim folio As Decimal
                                                                              folio = (xr.Field(Of Decimal)("cidmovim01"))
                                                                              Return folio
                                                                          End Function).ToArray(),
                                       .cidmovim01Agrupado = 0D}

                ' ToList evaluates the query once. Without it, each enumeration would build new
                ' componenteAgrupado objects, and the idProducto values written below would be
                ' lost.
                componentesAgrupados = componentesAgrupados.ToList
                ' Groups are numbered from 1, so 0 keeps meaning "no group".
                Dim idUnico As Integer = 1

                productosAgrupados.Clear()
                listaPadres.Clear()

                ' Runs while some component shared by two or more rows has no group. Each pass
                ' gives candidatos.First, which is one of those components, the nonzero number
                ' idUnico, so their count falls by at least one per pass and the loop ends.
                While (From c In componentesAgrupados
                       Where c.agrupado > 1 And c.idProducto = 0
                       Select c.idProducto).Any

                    Dim componentesTop = componentesAgrupados.Where(Function(ca) ca.idProducto = 0 And ca.agrupado > 1)
                    Dim menorGlobal As Integer
                    ' Starts from the first waiting component's lowest sufijo; the loop below
                    ' lowers it when it finds a smaller one.
                    menorGlobal = CInt(componentesTop.First.sufijo.Min)

                    Dim candidatos As New List(Of componenteAgrupado)
                    ' Collects every candidate whose lowest sufijo equals the
                    ' overall lowest. Example: lowest sufijos 3, 1, 1, 2 give menorGlobal 1 and
                    ' the second and third candidates, in list order. The first candidate is
                    ' dropped when 1 is found.
                    For Each cg In componentesTop
                        If cg.sufijo.Min < menorGlobal Then
                            candidatos.Clear()
                        End If
                        If cg.sufijo.Min <= menorGlobal Then
                            menorGlobal = CInt(cg.sufijo.Min)
                            candidatos.Add(cg)
                        End If
                    Next

                    ' Here idProducto holds the best descendant count so far, not a group number.
                    ' The strict > keeps the earlier candidate on a tie, and when every count is 0
                    ' the first candidate stays chosen.
                    Dim idProducto As Integer = 0
                    Dim datocidmovim01 As New List(Of Decimal)
                    Dim contadorSufijos As Integer = 0
                    Dim candidatoElegido As componenteAgrupado = candidatos.First
                    For Each datoAgrupado In candidatos

                        datocidmovim01.Clear()
                        contadorSufijos = 0
                        ' Array.IndexOf finds the first position of the lowest sufijo; the codigo
                        ' at that position is the root from which descendants are counted.
                        Dim codigoAgrupado As String = (datoAgrupado.codigoP(Array.IndexOf(datoAgrupado.sufijo, datoAgrupado.sufijo.Min)))
                        ' Collects the movements of this candidate's rows whose codigo equals the
                        ' root, so descendants are searched only within those order lines.
                        ' Example: codigoP {"P1","P2","P1"} with cidmovim01 {10,20,30} and root
                        ' "P1" gives {10,30}.
                        For Each c In datoAgrupado.codigoP
                            If c = codigoAgrupado Then
                                datocidmovim01.Add(datoAgrupado.cidmovim01(contadorSufijos))
                            End If
                            contadorSufijos += 1
                        Next
                        Dim idProductoTest
                        Dim codigoPadrePadre As String = (datoAgrupado.codigoP(Array.IndexOf(datoAgrupado.sufijo, datoAgrupado.sufijo.Min)))

                        ' Counts every planning row below the root within those movements, at
                        ' every depth.
                        idProductoTest = VerificarPadre(componentesAgrupados, codigoPadrePadre, 0, datocidmovim01)

                        If idProductoTest > idProducto Then
                            candidatoElegido = datoAgrupado
                            idProducto = idProductoTest
                        End If
                    Next

                    ' The group number and the links below are always written to the first
                    ' candidate in candidatos. The values themselves are read from
                    ' candidatoElegido, which may be another candidate.
                    candidatos.First.idProducto = idUnico
                    ' The structure code and movement are taken from the chosen candidate at its
                    ' lowest-sufijo position, the same index used for its root above.
                    Dim codigoEstructura = (candidatoElegido.codigoP(Array.IndexOf(candidatoElegido.sufijo,
                            candidatoElegido.sufijo.Min)))

                    Dim cidmovim01Componente = (candidatoElegido.cidmovim01(Array.IndexOf(candidatoElegido.sufijo,
                            candidatoElegido.sufijo.Min)))

                    ' codigoPadre is the padre of that same planning row.
                    candidatos.First.codigoPadre = (candidatoElegido.padres(Array.IndexOf(candidatoElegido.sufijo,
                            candidatoElegido.sufijo.Min)))

                    candidatos.First.codigoEstructura = codigoEstructura
                    candidatos.First.cidmovim01Agrupado = cidmovim01Componente
                    ' listaPadres collects each group's root code, trimmed, in group-number order.
                    listaPadres.Add(codigoEstructura.Trim)
                    ' After the candidate loop, datocidmovim01 holds the last candidate's
                    ' movements, so it is rebuilt here for candidatoElegido before the descendants
                    ' are marked.
                    datocidmovim01.Clear()
                    contadorSufijos = 0
                    Dim codigoAgrupadoP As String = (candidatoElegido.codigoP(Array.IndexOf(candidatoElegido.sufijo,
                            candidatoElegido.sufijo.Min)))

                    Dim codigoPPadre = candidatoElegido.codigoP
                    For Each c In codigoPPadre
                        If c = codigoAgrupadoP Then
                            datocidmovim01.Add(candidatoElegido.cidmovim01(contadorSufijos))
                        End If
                        contadorSufijos += 1
                    Next

                    ' Marks every still-ungrouped component below the root, within these
                    ' movements, with idUnico; those components drop out of the next While test.
                    buscarHijos(componentesAgrupados, codigoEstructura, idUnico, datocidmovim01)
                    ' productosAgrupados lists the group numbers used, from 1 up.
                    productosAgrupados.Add(idUnico)
                    idUnico += 1

                End While

                ' After the loop every shared component (agrupado 2 or more) has a group number,
                ' which picks its row colour. Groups 1 to 12 each have their own colour, and 13
                ' upward fall back to GreenYellow, the colour of group 1. Components of a single
                ' row keep the default style.
                For Each componente In componentesAgrupados
                    If componente.agrupado >= 2 Then

                        Dim row As New DataGridViewRow
                        Dim styleCella As New DataGridViewCellStyle
                        Dim cella As New DataGridViewTextBoxCell
                        cella.Value = componente.codigo.ToString.Trim
                        row.Cells.Add(cella)
                        cella = New DataGridViewTextBoxCell
                        cella.Value = componente.detalle.ToString.Trim
                        row.Cells.Add(cella)
                        cella = New DataGridViewTextBoxCell
                        cella.Value = componente.unidades.ToString
                        row.Cells.Add(cella)
                        cella = New DataGridViewTextBoxCell
                        cella.Value = componente.proceso.ToString.Trim
                        row.Cells.Add(cella)
                        Select Case componente.idProducto
                            Case 1
                                styleCella.BackColor = Color.GreenYellow
                            Case 2
                                styleCella.BackColor = Color.SkyBlue
                            Case 3
                                styleCella.BackColor = Color.Yellow
                            Case 4
                                styleCella.BackColor = Color.Tomato
                            Case 5
                                styleCella.BackColor = Color.Moccasin
                            Case 6
                                styleCella.BackColor = Color.Aquamarine
                            Case 7
                                styleCella.BackColor = Color.CadetBlue
                            Case 8
                                styleCella.BackColor = Color.Coral
                            Case 9
                                styleCella.BackColor = Color.DarkSeaGreen
                            Case 10
                                styleCella.BackColor = Color.Goldenrod
                            Case 11
                                styleCella.BackColor = Color.IndianRed
                            Case 12
                                styleCella.BackColor = Color.MediumOrchid
                            Case Else
                                styleCella.BackColor = Color.GreenYellow
                        End Select
                        row.DefaultCellStyle = styleCella
                        dgvComponentes.Rows.Add(row)
                    Else
                        dgvComponentes.Rows.Add(componente.codigo.ToString.Trim, componente.detalle.ToString.Trim, componente.unidades.ToString,
                       componente.proceso.ToString.Trim)
                    End If

                Next
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        ' Runs after the Catch as well, so the product grid is trimmed even when building the
        ' components failed.
        ICLSLlenaControl.TrimDataGridView(dgvAgrupado)
    End Sub

    ''' <summary>
    ''' How many components hang below the structure code codigoPadre, at every level, in the planning
    ''' rows of the given order lines, added to cuenta. getPedidosAgrupados takes the candidate with
    ''' the most as the head of a group.
    ''' </summary>
    Private Function VerificarPadre(ByVal componentes As IEnumerable(Of componenteAgrupado), ByVal codigoPadre As String, ByVal cuenta As Integer, ByVal movimientos As List(Of Decimal)) As Integer
        ' Visits each planning row (index i of each component) whose padre equals codigoPadre,
        ' ignoring surrounding spaces, and whose movement is in movimientos. It counts the row and
        ' recurses into that row's codigo. The count threads through: the call gets cuenta + 1 and
        ' its return replaces cuenta. Example: root P1, rows with padre P1 and codigo C1 and C2,
        ' and one row with padre C1 give 3.
        For Each componente In componentes
            For i As Integer = 0 To componente.padres.Length - 1
                If componente.padres(i).Trim = codigoPadre.Trim AndAlso movimientos.Contains(componente.cidmovim01(i)) Then
                    cuenta = VerificarPadre(componentes, componente.codigoP(i), cuenta + 1, movimientos)
                End If
            Next
        Next
        Return cuenta
    End Function

    ''' <summary>
    ''' Puts every component below the structure code codigoPadre, at every level, in the planning rows
    ''' of the given order lines, into group idUnico, unless it already has a group.
    ''' </summary>
    Private Sub buscarHijos(ByVal componentes As IEnumerable(Of componenteAgrupado), ByVal codigoPadre As String, ByVal idUnico As Integer, ByVal movimientos As List(Of Decimal))
        ' Uses the same walk as VerificarPadre. idProducto is written only while it is 0, so a
        ' component already in a group keeps it, yet the recursion still goes through it to reach
        ' its descendants. A component that matches on any one of its rows joins the group as a
        ' whole.
        For Each componente In componentes
            For i As Integer = 0 To componente.padres.Length - 1
                If componente.padres(i).Trim = codigoPadre.Trim AndAlso movimientos.Contains(componente.cidmovim01(i)) Then
                    If componente.idProducto = 0 Then componente.idProducto = idUnico
                    buscarHijos(componentes, componente.codigoP(i), idUnico, movimientos)
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Opens on a new grouping: the order lines whose planning is not yet in a grouping are loaded
    ''' in the background.
    ''' </summary>
    Private Sub FRMPLN05_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' InicializaForm receives the window title.
        ICLSConfiguraControl.InicializaForm(Me, "Agrupación de Pedidos")
        isNewPedido = True
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Cargando Información")
        ' The controls stay locked until BW_RunWorkerCompleted unlocks them.
        ICLSLlenaControl.BloqueaControl(Me, True)
        ' Llena_Detalles matches no case in BW_DoWork, so the worker only loads the free lines.
        Operacion = Constantes.Llena_Detalles
        BW.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Saves or deletes the grouping that Operacion names (as FRMPLN04's worker does), then loads
    ''' the order lines with planning rows of no grouping (movdestino 0), one row a line, into
    ''' dttDatos; Agregar marks the lines the user takes into the grouping.
    ''' </summary>
    Private Sub BW_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BW.DoWork
        ' Runs on the worker thread; it touches no controls and leaves the screen to
        ' BW_RunWorkerCompleted.
        Select Case Operacion
            Case Constantes.Agrupa_Pedidos, Constantes.Modifica_Agrupamiento
                GuardaAgrupacion()
            Case Constantes.Elimina_Pedido
                ' Deleting frees every planning row carrying the folio, which is passed as a
                ' parameter.
                ConsultaParametros.Ejecuta("UPDATE planea_produccion SET movdestino=0 WHERE movdestino=?", CDec(folioPedido))
        End Select
        ' The IN subquery keeps one row per order line even when the line has several free
        ' planning rows.
        dttDatos = ICLSdevuelveDTS.DevuelveDTS("M8.cfolio folio, M8.cfecha fecha, M8.crazonso01 cliente, M10.cidmovim01 MOVIMIENTO, M5.ccodigop01 codigo, M5.cnombrep01 nombre, M10.cunidades unidades, M10.cfechaex01 entrega",
                                                      "MGW10010 M10 INNER JOIN MGW10008 M8 ON M10.ciddocum01=M8.ciddocum01 INNER JOIN MGW10005 M5 ON M10.cidprodu01=M5.cidprodu01",
                                                      "WHERE M10.cidmovim01 IN (SELECT cidmovim01 FROM planea_produccion WHERE movdestino=0) ORDER BY M8.cfolio, M10.cidmovim01", 0).Tables(0)
        ' DefaultValue is set only after the column exists, so rows already in the table do not
        ' get False from it; the loop sets False on them so that Select("Agregar=true") and CBool
        ' always see a Boolean. The default does apply to rows added later, such as those from
        ' ImportRow in CargaAgrupacion.
        dttDatos.Columns.Add("Agregar", GetType(Boolean)).DefaultValue = False
        For Each fila As DataRow In dttDatos.Rows
            fila("Agregar") = False
        Next
        ' dttDatos stays the unmarked list of free lines; Nuevo and CargaAgrupacion rebuild the
        ' working copy from it.
        dttTodosPedidos = dttDatos.Copy()
    End Sub

    ''' <summary>
    ''' Runs on the UI thread after BW_DoWork, whether it succeeded or failed.
    ''' </summary>
    Private Sub BW_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BW.RunWorkerCompleted
        ' On a failed save or load, the message shows the error and the grids keep their earlier
        ' content.
        If e.Error IsNot Nothing Then
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, e.Error.Message, 2)
        Else
            ' Refreshes the order list from the dttTodosPedidos that the worker has just rebuilt.
            LlenaPedidos()
            Select Case Operacion
                Case Constantes.Agrupa_Pedidos, Constantes.Modifica_Agrupamiento
                    ' The saved grouping is shown as opened.
                    Dim folio As String = folioPedido
                    ' The folio is kept in a local variable first so the message below can still
                    ' show it. CargaAgrupacion sets folioPedido again from txtFolio.
                    folioPedido = ""
                    txtFolio.Text = folio
                    ' Reopens the saved grouping with its lines checked.
                    CargaAgrupacion()
                    ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "La agrupación " & folio & " se guardó correctamente")
                Case Constantes.Elimina_Pedido
                    Dim folio As String = folioPedido
                    txtFolio.Text = ""
                    ' Nuevo resets the flags and the grids, because the deleted grouping no longer
                    ' exists.
                    tsbNuevo_Click(tsbNuevo, EventArgs.Empty)
                    ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "La agrupación " & folio & " se eliminó correctamente")
                Case Else
                    ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "")
            End Select
        End If
        ' Unlocks the controls in every case, including after an error.
        ICLSLlenaControl.BloqueaControl(Me, False)
    End Sub

    ''' <summary>
    ''' The orders of dttTodosPedidos, one row a folio.
    ''' </summary>
    Private Sub LlenaPedidos()
        dgvPedidos.Rows.Clear()
        ' ToTable(True, ...) keeps distinct folio, date and client combinations, so an order with
        ' many lines is listed once.
        For Each fila As DataRow In dttTodosPedidos.DefaultView.ToTable(True, "folio", "fecha", "cliente").Rows
            dgvPedidos.Rows.Add(fila("folio"), fila("fecha"), fila("cliente").ToString.Trim)
        Next
        ICLSLlenaControl.TrimDataGridView(dgvPedidos)
    End Sub

    ''' <summary>
    ''' Shows the lines of the chosen order; each row keeps its movement in Tag.
    ''' </summary>
    Private Sub dgvPedidos_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvPedidos.SelectionChanged
        dgvDetalles.Rows.Clear()
        If dgvPedidos.CurrentRow Is Nothing Then Exit Sub
        ' Val turns the selected folio into a number for the filter, for example "folio=12".
        ' Agregar comes from the table, so checkmarks survive switching between orders.
        For Each fila As DataRow In dttTodosPedidos.Select("folio=" & Val(dgvPedidos.CurrentRow.Cells(0).Value))
            Dim i As Integer = dgvDetalles.Rows.Add(fila("codigo").ToString.Trim, fila("nombre").ToString.Trim, fila("entrega"), fila("unidades"), fila("Agregar"))
            ' Tag is set only after Rows.Add returns. dgvDetalles_CellValueChanged ignores rows
            ' whose Tag is Nothing, so values written while the row is being added are not taken
            ' as user changes.
            dgvDetalles.Rows(i).Tag = fila("MOVIMIENTO")
        Next
    End Sub

    Private Sub dgvDetalles_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDetalles.CurrentCellDirtyStateChanged
        ' Commits a checkbox edit at once, so CellValueChanged fires on the click rather than when
        ' the cell loses focus.
        If dgvDetalles.IsCurrentCellDirty Then
            dgvDetalles.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    ''' <summary>
    ''' A line checked or unchecked in Agregar joins or leaves the grouping, which is shown again.
    ''' </summary>
    Private Sub dgvDetalles_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetalles.CellValueChanged
        ' Reacts only to the Agregar column of real rows that carry a movement.
        If e.RowIndex < 0 OrElse e.ColumnIndex <> Agregar.Index OrElse dgvDetalles.Rows(e.RowIndex).Tag Is Nothing Then Exit Sub
        ' Updates every row of that movement; after CargaAgrupacion a line can appear twice, once
        ' with its free planning rows and once with the grouping's rows.
        For Each fila As DataRow In dttTodosPedidos.Select("MOVIMIENTO=" & dgvDetalles.Rows(e.RowIndex).Tag.ToString)
            fila("Agregar") = CBool(dgvDetalles.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
        Next
        ' The grouping and its components are recalculated on every change.
        getPedidosAgrupados()
    End Sub

    ''' <summary>
    ''' Starts a new grouping: no line is taken, and the lines of an opened grouping leave the list.
    ''' </summary>
    Private Sub tsbNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNuevo.Click
        isNewPedido = True
        isEdited = False
        folioPedido = ""
        ' A fresh copy of dttDatos drops the lines an opened grouping had imported.
        dttTodosPedidos = dttDatos.Copy()
        For Each fila As DataRow In dttTodosPedidos.Rows
            fila("Agregar") = False
        Next
        LlenaPedidos()
        dgvDetalles.Rows.Clear()
        dgvAgrupado.Rows.Clear()
        dgvComponentes.Rows.Clear()
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Seleccione las partidas de los pedidos a agrupar.")
    End Sub

    Private Sub tstSalir1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstSalir1.Click
        Close()
    End Sub

    ''' <summary>
    ''' Guardar: a new grouping takes the folio written in Orden; an opened one is saved after
    ''' Editar. The worker writes it (GuardaAgrupacion) and shows it again.
    ''' </summary>
    Private Sub tsbAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAceptar.Click
        ' Commits a pending checkbox edit so the check below sees it.
        dgvDetalles.EndEdit()
        ' The column test covers the time before the first worker run has added Agregar.
        If dttTodosPedidos.Columns.Contains("Agregar") = False OrElse dttTodosPedidos.Select("Agregar=true").Length = 0 Then
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Debe de definir una agrupación.", 2)
            Exit Sub
        End If
        If isNewPedido Then
            ' Fix(Val(...)) keeps the whole part: "12.7" gives 12, and text with no leading number
            ' gives 0, which is rejected.
            If Fix(Val(txtFolio.Text)) <= 0 Then
                ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Escriba el folio de la orden de la agrupación.", 2)
                Exit Sub
            End If
            ' A folio already used by another grouping is accepted; the save then adds these
            ' lines' free rows to the rows already carrying it.
            folioPedido = CStr(Fix(Val(txtFolio.Text)))
            Operacion = Constantes.Agrupa_Pedidos
        ElseIf isEdited Then
            Operacion = Constantes.Modifica_Agrupamiento
        Else
            ' An opened grouping is saved only after Editar has set isEdited.
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Presione Editar para modificar la agrupación " & folioPedido, 2)
            Exit Sub
        End If
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo")
        ICLSLlenaControl.BloqueaControl(Me, True)
        ' The worker saves through GuardaAgrupacion and then reloads the free lines.
        BW.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' The planning rows of the checked lines take the grouping's folio as movdestino; an edited
    ''' grouping first gives back all of its rows. Runs on the worker.
    ''' </summary>
    Private Sub GuardaAgrupacion()
        ' folioPedido is set by tsbAceptar_Click for a new grouping or by CargaAgrupacion for an
        ' opened one.
        Dim folio As Decimal = CDec(folioPedido)
        If Operacion = Constantes.Modifica_Agrupamiento Then
            ConsultaParametros.Ejecuta("UPDATE planea_produccion SET movdestino=0 WHERE movdestino=?", folio)
        End If
        For Each fila As DataRow In dttTodosPedidos.Select("Agregar=true")
            ' The movdestino=0 condition leaves rows that belong to another grouping untouched.
            ConsultaParametros.Ejecuta("UPDATE planea_produccion SET movdestino=? WHERE cidmovim01=? AND movdestino=0", folio, fila("MOVIMIENTO"))
        Next
    End Sub

    ''' <summary>
    ''' Editar: the opened grouping can take or give back lines until Guardar.
    ''' </summary>
    Private Sub tsbEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbEditar.Click
        ' Editing needs an opened grouping, which CargaAgrupacion marks by clearing isNewPedido
        ' and setting folioPedido.
        If isNewPedido OrElse folioPedido = "" Then
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Debe de abrir una agrupación", 2)
            Exit Sub
        End If
        isEdited = True
        ' With isEdited set, the component query now also includes the rows that already carry
        ' this folio.
        getPedidosAgrupados()
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Seleccione las partidas a agregar o quitar de la agrupación " & folioPedido & ".")
    End Sub

    ''' <summary>
    ''' Eliminar: the opened grouping (after a confirmation) gives back its planning rows.
    ''' </summary>
    Private Sub tsbCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbCancelar.Click
        If isNewPedido OrElse folioPedido = "" Then
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Debe de abrir una agrupación", 2)
            Exit Sub
        End If
        ' Only an answer equal to Constantes.SiBoton starts the deletion; any other answer leaves
        ' everything as it is.
        If MsgBox("¿Borrar la agrupación " & folioPedido & "?", Constantes.SinRetornoDeCarro) = Constantes.SiBoton Then
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo")
            ICLSLlenaControl.BloqueaControl(Me, True)
            Operacion = Constantes.Elimina_Pedido
            BW.RunWorkerAsync()
        End If
    End Sub

    Private Sub cmdF3Produccion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdF3Produccion.Click
        ConsultaAgrupaciones()
    End Sub

    Private Sub txtFolio_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFolio.KeyDown
        If e.KeyCode = Keys.F3 Then
            ' BbanderaF3 10 marks that the folio came from the F3 search, which loads the grouping
            ' itself. Any other key resets it to 0, so a typed folio is loaded on LostFocus.
            BbanderaF3 = 10
            ConsultaAgrupaciones()
        Else
            BbanderaF3 = 0
        End If
    End Sub

    Private Sub txtFolio_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFolio.KeyPress
        ICLSLlenaControl.numeros(e, txtFolio)
    End Sub

    ''' <summary>
    ''' A folio written by hand (not picked with F3) opens its grouping.
    ''' </summary>
    Private Sub txtFolio_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFolio.LostFocus
        ' Skips F3 picks, empty text and the folio that is already open.
        If BbanderaF3 = 0 AndAlso txtFolio.Text.Trim <> "" AndAlso txtFolio.Text.Trim <> folioPedido Then
            CargaAgrupacion()
        End If
    End Sub

    ''' <summary>
    ''' The F3 search of the saved groupings: each folio (movdestino) with its orders.
    ''' </summary>
    Private Sub ConsultaAgrupaciones()
        Try
            ' DISTINCT leaves one row per grouping and order among the planning rows that have a
            ' grouping.
            Dim filas As DataTable = ConsultaParametros.Consulta("SELECT DISTINCT movdestino, orden FROM planea_produccion WHERE movdestino<>0 ORDER BY movdestino, orden")
            dttBusqueda = New DataTable
            dttBusqueda.Columns.Add("Codigo")
            dttBusqueda.Columns.Add("Descripcion")
            dttBusqueda.Columns.Add("Identificador")
            ' Groups by folio, and the "0" format drops decimals. Example: rows (7, A), (7, B) and
            ' (9, C) give the entries "7" with "A, B" and "9" with "C".
            For Each grupo In filas.Rows.Cast(Of DataRow).GroupBy(Function(f) CDec(f("movdestino")))
                dttBusqueda.Rows.Add(grupo.Key.ToString("0"), String.Join(", ", grupo.Select(Function(f) f("orden").ToString.Trim).ToArray), grupo.Key.ToString("0"))
            Next
            ICLSConfiguraControl.BuscaF3(txtFolio, 2, 1, dttBusqueda)
            ' FrmGen002_Busquedas.GCodigo holds the folio picked in the search; when it is blank,
            ' nothing is loaded.
            If Trim(FrmGen002_Busquedas.GCodigo) <> "" Then
                txtFolio.Text = Trim(FrmGen002_Busquedas.GCodigo)
                CargaAgrupacion()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the grouping of txtFolio: its lines, checked, beside the ones of no grouping, and its
    ''' grouped products. A folio of no grouping leaves a new grouping as it is (an opened one is
    ''' closed as Nuevo does).
    ''' </summary>
    Private Sub CargaAgrupacion()
        ' The folio is read as in tsbAceptar_Click; its whole part is used.
        Dim folio As Decimal = Fix(Val(txtFolio.Text))
        ' Takes the lines that have at least one planning row in this grouping, with the same
        ' columns as dttDatos so that ImportRow can map them.
        Dim partidas As DataTable = ConsultaParametros.Consulta("SELECT M8.cfolio folio, M8.cfecha fecha, M8.crazonso01 cliente, M10.cidmovim01 MOVIMIENTO, M5.ccodigop01 codigo, M5.cnombrep01 nombre, M10.cunidades unidades, M10.cfechaex01 entrega " _
                                                               & "FROM MGW10010 M10 INNER JOIN MGW10008 M8 ON M10.ciddocum01=M8.ciddocum01 INNER JOIN MGW10005 M5 ON M10.cidprodu01=M5.cidprodu01 " _
                                                               & "WHERE M10.cidmovim01 IN (SELECT cidmovim01 FROM planea_produccion WHERE movdestino=?) ORDER BY M8.cfolio, M10.cidmovim01", folio)
        If partidas.Rows.Count = 0 Then
            ' An unknown folio closes an opened grouping but leaves a new one as it is.
            If Not isNewPedido Then tsbNuevo_Click(tsbNuevo, EventArgs.Empty)
            Exit Sub
        End If
        ' Starts from the free lines; the grouping's lines are appended after them, checked.
        dttTodosPedidos = dttDatos.Copy()
        For Each fila As DataRow In partidas.Rows
            dttTodosPedidos.ImportRow(fila)
            ' ImportRow appends at the end, so the last row is the one just imported. partidas has
            ' no Agregar column, so the row arrives with the default False and is then set to
            ' True.
            dttTodosPedidos.Rows(dttTodosPedidos.Rows.Count - 1)("Agregar") = True
        Next
        ' The folio is stored without decimals, the same form that txtFolio_LostFocus compares
        ' against.
        folioPedido = folio.ToString("0")
        isNewPedido = False
        isEdited = False
        LlenaPedidos()
        ' Both flags are now False, so getPedidosAgrupados fills the products and recolours the
        ' components it already holds without running a component query.
        getPedidosAgrupados()
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Se cargó la agrupación con el folio: " & folioPedido)
    End Sub

End Class
End Namespace
