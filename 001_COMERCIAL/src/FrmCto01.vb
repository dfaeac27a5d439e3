' Builds a report that compares planned production cost with actual material cost, for each
' production order and its component tree. On load it opens the company connection and, on
' BackgroundWorker1, reads every planning row and every material-exit row into memory once, and
' all later searches work on those in-memory tables. Typing an order number or changing either
' date picker sets the shared filtro string, blanks the grid and starts BackgroundWorker2, which
' takes the order path or the date path depending on whether txtOP is empty. Both paths gather
' top-level rows plus all their descendants into dttDatosFiltrados, and the completion handler
' binds it and sums the two cost columns into the totals boxes.
Namespace COMERCIAL
Partial Public Class FrmCto01
    Inherits System.Windows.Forms.Form

    Dim ICLSLlenaControl As New CLSLlenaControl
    Dim ICLSDevuelveDts As New CLSdevuelveDts
    Dim ICLSConfiguraControl As New CLSConfiguraControl
    Dim ICLSManttoTablas As New ClsManttoTablas
    Dim IClsAutomatizacionOffice As New ClsAutomatizacionOffice


    ''' <summary>
    ''' Holds every planning row, loaded once. Both filter paths select from it and clone its
    ''' schema, so the grid always shows its column set.
    ''' </summary>
    Dim dttDatosPPCostoMP As DataTable
    Dim dttDatosSalMaterial As DataTable
    ''' <summary>
    ''' Result of the last filter run. It is built on the worker thread and bound to the grid only
    ''' in BackgroundWorker2_RunWorkerCompleted.
    ''' </summary>
    Dim dttDatosFiltrados As DataTable
    ''' <summary>
    ''' Set by BuscarXOP or BuscarXFecha before BackgroundWorker2 starts, then read by the Filtrar
    ''' routines. It is a DataTable.Select expression, applied to dttDatosPPCostoMP for orders and
    ''' to dttDatosSalMaterial for dates.
    ''' </summary>
    Dim filtro As String = ""

    ''' <summary>
    ''' Stays 0 until the initial load has produced the material table. The search handlers check
    ''' it, so the picker values set during Load, or a failed load, never start a filter.
    ''' </summary>
    Dim datCargados As Byte = 0

    Dim rutactual As String
    Dim rutatemp As String

    ''' <summary>
    ''' Both workers are released when the window handle goes away.
    ''' </summary>
    Private Sub FRMCTO01_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
        BackgroundWorker1.Dispose()
        BackgroundWorker2.Dispose()
    End Sub

    Private Sub FRMCTO01_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        rutactual = My.Forms.FrmPrincipal.PRutaEmpresa
        ' Keeps the path up to, but not including, the last backslash: for "C:\Emp\Datos"
        ' LastIndexOf gives 6 and Mid(…,1,6) gives "C:\Emp". A path with no backslash gives -1,
        ' and Mid raises an error on the negative length.
        rutatemp = Mid(rutactual, 1, rutactual.LastIndexOf("\"))

        OdbConnection.CreaConnection(rutactual, OdbConnection.sTipoSistema)

        dtpFechaIni.Text = ICLSLlenaControl.FechaServer.Date
        ' The default range runs from the server date to one calendar month later.
        dtpFechaFin.Text = DateAdd("M", 1, ICLSLlenaControl.FechaServer.Date)

        ICLSConfiguraControl.InicializaForm(Me, "Costo Real de Producción sobre Costo Estándar")
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo", 2)
        ' Controls stay locked until BackgroundWorker1_RunWorkerCompleted unlocks them.
        ICLSLlenaControl.BloqueaControl(Me, True)

        BackgroundWorker1.RunWorkerAsync()

    End Sub

    Private Sub tstSalir1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstSalir1.Click
        Me.Close()
    End Sub

    Private Sub CargarTodosDatos()
        Try
            ' orden_prod joins the trimmed order number and the trimmed folio as text (order 15
            ' with folio "A" gives "15A"); both filter paths and the material exits match on this
            ' key. The '0' literals create CostoTotPlan, CostoTotAct and salida_actF as
            ' placeholders that are filled later. Because the WHERE tests a column from a LEFT
            ' JOIN, planning rows without a matching non-cancelled document are dropped.
            dttDatosPPCostoMP = ICLSDevuelveDts.DevuelveDTS("M5.CCODIGOP01 AS codigo, M5.CNOMBREP01 AS producto, M8.CRAZONSO01 AS cliente, ALLTRIM(STR(PP.ORDEN))+ALLTRIM(PP.FOLIO) AS orden_prod, FC.CFECHAEX01 AS fecha_cli, PP.CFECHAEX01 AS fecha_ent, PP.FINICIAL AS fecha_ini, PP.FFINAL AS fecha_fin, PP.totalprod as totalprodPP, PP.PRODUCIR, PP.cantidad, PP.salida_act, M5.ccostoes01, '0' as CostoTotPlan, '0' as CostoTotAct, M8.CCANCELADO, PP.idprodu01, '0' as salida_actF, PP.seccion, TRIM(PP.padre) AS padrePP, TRIM(PP.codigo) AS codigoPP, PP.ident", _
            "PLANEA_PRODUCCION PP LEFT JOIN MGW10005 M5 ON M5.CIDPRODU01 = PP.IDPRODU01 LEFT JOIN MGW10008 M8 ON PP.ORDEN = M8.CFOLIO AND M8.CIDCONCE01 = 2 LEFT JOIN FECHA_CLIENTE FC ON PP.CIDMOVIM01 = FC.CIDMOVIM01 LEFT JOIN DIAS_NO_LABORALES DNL ON DNL.MAQUINA = PP.MAQUINA AND (DNL.fecha between PP.FINICIAL AND PP.FFINAL) AND DNL.idtblconce = 2", _
            "WHERE M8.CCANCELADO = 0 ORDER BY PP.padre", 0).Tables(0)

            'definir fechas vacias
            For i As Integer = 0 To dttDatosPPCostoMP.Rows.Count - 1 Step 1
                ' The test compares formatted text, so it matches only when the current culture
                ' renders the date in exactly this form.
                If dttDatosPPCostoMP.Rows(i)("fecha_fin").ToString = "30/12/1899 12:00:00 a.m." Then
                    dttDatosPPCostoMP.Rows(i)("fecha_fin") = DBNull.Value
                End If

                ' An empty cost becomes 0 so the later cantidad × ccostoes01 products have a
                ' number to multiply.
                If dttDatosPPCostoMP.Rows(i)("ccostoes01").ToString = "" Then
                    dttDatosPPCostoMP.Rows(i)("ccostoes01") = 0
                End If
            Next

            ' Only exit lines with a non-empty ctextoex01 are kept, since FiltrarXFechas matches
            ' that text against orden_prod. The date filter tests cfecha, and cunidades is summed
            ' as the actual quantity.
            dttDatosSalMaterial = ICLSDevuelveDts.DevuelveDTS("M8.ciddocum01, M10.cidprodu01, M10.ctextoex01, M10.cfecha, M10.cunidades", "MGW10008 M8 INNER JOIN MGW10010 M10 ON M8.ciddocum01 = M10.ciddocum01", "WHERE M8.CCANCELADO = 0 AND M10.ciddocum02 = 33 AND ALLTRIM(M10.ctextoex01) != ''", 0).Tables(0)
        Catch ex As Exception
            ' On failure the error is shown and dttDatosSalMaterial stays Nothing, so datCargados
            ' remains 0 and no search runs.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs CargarTodosDatos off the UI thread while the form is locked.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        CargarTodosDatos()
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 133)
        ICLSLlenaControl.BloqueaControl(Me, False)

        ' Success is judged by the second table alone because CargarTodosDatos assigns it last.
        If Not dttDatosSalMaterial Is Nothing Then
            datCargados = 1
        End If
    End Sub

    Private Sub txtOP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtOP.KeyPress
        If e.KeyChar = Chr(13) Then
            ' Enter moves focus onward, which raises LostFocus and starts the search.
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub txtOP_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOP.LostFocus
        If datCargados = 1 Then
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 105)
            ' An empty order box falls back to the date range.
            If txtOP.Text.Trim <> "" Then
                BuscarXOP()
            Else
                BuscarXFecha()
            End If
        End If
    End Sub

    Private Sub BuscarXOP()
        Try

            ' Example: txtOP "15" gives "orden_prod like '%15%' AND padrePP = '0'", which selects
            ' only top-level rows whose order text contains 15.
            filtro = "orden_prod like '%" & txtOP.Text.Trim & "%' AND padrePP = '0'"
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo", 1)
            ICLSLlenaControl.BloqueaControl(Me, True)

            ' The grid is switched to an empty clone with the same columns, so old results are not
            ' shown while the worker runs. On the first search there is nothing to clone, and the
            ' grid is left as it is.
            If Not dttDatosFiltrados Is Nothing Then
                Dim dttVacio As DataTable
                dttVacio = dttDatosFiltrados.Clone
                dgvRepCostoMP.DataSource = dttVacio
            End If

            BackgroundWorker2.RunWorkerAsync()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub dtpFechaIni_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFechaIni.ValueChanged
        If datCargados = 1 Then
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 136)
            BuscarXFecha()
        End If
    End Sub

    Private Sub dtpFechaFin_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFechaFin.ValueChanged
        If datCargados = 1 Then
            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 119)
            BuscarXFecha()
        End If
    End Sub

    Private Sub BuscarXFecha()
        Try
            ' Clearing the order box is what makes BackgroundWorker2_DoWork take the date path.
            txtOP.Text = ""
            ' The range includes both ends. It is built from the pickers' displayed text and
            ' compared against the cfecha column of the material exits.
            filtro = "cfecha >= '" & dtpFechaIni.Text & "' AND cfecha <= '" & dtpFechaFin.Text & "'"

            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "Espere un momento... Proceso activo", 2)
            ICLSLlenaControl.BloqueaControl(Me, True)

            If Not dttDatosFiltrados Is Nothing Then
                Dim dttVacio As DataTable
                dttVacio = dttDatosFiltrados.Clone
                dgvRepCostoMP.DataSource = dttVacio
            End If

            BackgroundWorker2.RunWorkerAsync()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''''''''''''''''''''''''''''''''''''''''''''''''''' SEPARANDO DATOS POR ORDEN DE PRODUCCIÓN '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub FiltrarXOP(ByVal ordenprod As String)
        Try
            dttDatosFiltrados = New DataTable
            dttDatosFiltrados = dttDatosPPCostoMP.Clone

            ' Here filtro is the order expression from BuscarXOP, so these are the top-level rows.
            Dim rowsXRangoFechas() As DataRow = dttDatosPPCostoMP.Select(filtro)
            If rowsXRangoFechas.Count > 0 Then
                For i As Integer = 0 To rowsXRangoFechas.Count - 1 Step 1 'todos los padres de los que se solicita la o.p.
                    dttDatosFiltrados.ImportRow(rowsXRangoFechas(i))
                    ' Costs are written on the imported copy, not on the source row: cantidad 10
                    ' at ccostoes01 2.5 gives CostoTotPlan 25, and salida_act 8 gives CostoTotAct
                    ' 20.
                    dttDatosFiltrados(dttDatosFiltrados.Rows.Count - 1)("CostoTotPlan") = rowsXRangoFechas(i)("cantidad") * rowsXRangoFechas(i)("ccostoes01")
                    dttDatosFiltrados(dttDatosFiltrados.Rows.Count - 1)("CostoTotAct") = rowsXRangoFechas(i)("salida_act") * rowsXRangoFechas(i)("ccostoes01")

                    Dim dttHijos As New DataTable
                    ' Children are looked up by the parent's own order number, while parents
                    ' were matched with LIKE.
                    dttHijos = ObtenerPadresEHijosXOP(Trim(rowsXRangoFechas(i)("orden_prod")), Trim(rowsXRangoFechas(i)("codigoPP")))

                    ' Descendants come back in depth-first order, each child followed by its own
                    ' subtree, so they land directly under their parent in the result.
                    If dttHijos.Rows.Count > 0 Then
                        For Each rowHijo As DataRow In dttHijos.Rows
                            dttDatosFiltrados.ImportRow(rowHijo)
                        Next
                    End If

                Next
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns, depth first, every row of the same order whose padrePP chain leads to
    ''' codigoPadre_x, with both cost columns set on each copy. Each level selects the rows whose
    ''' padrePP equals the current codigoPP and recurses on each of them. Recursion stops at a code
    ''' with no children, which returns an empty clone.
    ''' </summary>
    Private Function ObtenerPadresEHijosXOP(ByVal ordenPP_x As String, ByVal codigoPadre_x As String) As DataTable
        Dim dttResultado As DataTable
        Dim dttHijosPrimerNivel As DataTable = dttDatosPPCostoMP.Clone

        Dim filtroHijos As String = "orden_prod = '" & ordenPP_x & "' AND padrePP = '" & codigoPadre_x & "'"
        Dim rowsHijosPrimerNivel() As DataRow = dttDatosPPCostoMP.Select(filtroHijos)

        For i As Integer = 0 To rowsHijosPrimerNivel.Count - 1 Step 1
            dttHijosPrimerNivel.ImportRow(rowsHijosPrimerNivel(i))
            dttHijosPrimerNivel(dttHijosPrimerNivel.Rows.Count - 1)("CostoTotPlan") = rowsHijosPrimerNivel(i)("cantidad") * rowsHijosPrimerNivel(i)("ccostoes01")
            dttHijosPrimerNivel(dttHijosPrimerNivel.Rows.Count - 1)("CostoTotAct") = rowsHijosPrimerNivel(i)("salida_act") * rowsHijosPrimerNivel(i)("ccostoes01")

            Dim dttHijos As New DataTable
            dttHijos = ObtenerPadresEHijosXOP(ordenPP_x, Trim(rowsHijosPrimerNivel(i)("codigoPP")))

            If dttHijos.Rows.Count > 0 Then
                For Each rowHijo As DataRow In dttHijos.Rows
                    dttHijosPrimerNivel.ImportRow(rowHijo)
                Next
            End If
        Next

        dttResultado = dttHijosPrimerNivel

        Return dttResultado
    End Function

    ''''''''''''''''''''''''''''''''''''''''''''''''''' SEPARANDO DATOS POR RANGO DE FECHAS '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub FiltrarXFechas()
        Try
            dttDatosFiltrados = New DataTable
            dttDatosFiltrados = dttDatosPPCostoMP.Clone

            ' Here filtro is the date range, applied to the material exits rather than to the
            ' planning rows.
            Dim rowsXSalMaterial() As DataRow = dttDatosSalMaterial.Select(filtro)
            For i As Integer = 0 To rowsXSalMaterial.Count - 1 Step 1
                ' Each exit points at its order through ctextoex01, and only the top-level rows of
                ' that order are taken as entry points.
                Dim rowsPadresPPXRangoFechas() As DataRow = dttDatosPPCostoMP.Select("orden_prod = '" & rowsXSalMaterial(i)("ctextoex01") & "' AND padrePP = '0'")
                For x As Integer = 0 To rowsPadresPPXRangoFechas.Count - 1 Step 1

                    ' Several exits in the range can point at the same order, so ident is checked
                    ' to import each top-level row and its tree only once.
                    Dim rowsVerifica() As DataRow = dttDatosFiltrados.Select("ident = " & rowsPadresPPXRangoFechas(x)("ident"))
                    If rowsVerifica.Count = 0 Then

                        dttDatosFiltrados.ImportRow(rowsPadresPPXRangoFechas(x))
                        Dim dttHijos As New DataTable
                        ' Unlike the order path, the tree is copied without costs. Costs are set
                        ' only on rows that receive a matching exit below.
                        dttHijos = ObtenerPadresEHijosXFechas(Trim(rowsPadresPPXRangoFechas(x)("orden_prod")), Trim(rowsPadresPPXRangoFechas(x)("codigoPP")))
                        If dttHijos.Rows.Count > 0 Then
                            For Each rowHijo As DataRow In dttHijos.Rows
                                dttDatosFiltrados.ImportRow(rowHijo)
                            Next
                        End If

                    End If

                Next

                ' The exit is credited to the first row of the order with the same product id;
                ' other rows with that product are not updated.
                Dim rowsFiltrado() As DataRow = dttDatosFiltrados.Select("orden_prod = '" & rowsXSalMaterial(i)("ctextoex01") & "' AND idprodu01 = " & rowsXSalMaterial(i)("cidprodu01"))
                If rowsFiltrado.Count > 0 Then
                    rowsFiltrado(0)("CostoTotPlan") = rowsFiltrado(0)("cantidad") * rowsFiltrado(0)("ccostoes01")
                    ' Exits accumulate: two exits of 4 and 6 units for the same row give
                    ' salida_actF 10 and, at ccostoes01 2.5, CostoTotAct 25.
                    rowsFiltrado(0)("salida_actF") += rowsXSalMaterial(i)("cunidades")
                    rowsFiltrado(0)("CostoTotAct") = rowsFiltrado(0)("salida_actF") * rowsFiltrado(0)("ccostoes01")
                End If
            Next

            ' salida_act is replaced by the in-range total, so rows with no exits in the range
            ' show the '0' they were loaded with.
            For x As Integer = 0 To dttDatosFiltrados.Rows.Count - 1 Step 1
                dttDatosFiltrados(x)("salida_act") = dttDatosFiltrados(x)("salida_actF")
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Walks the tree depth first in the same way as ObtenerPadresEHijosXOP, but leaves
    ''' CostoTotPlan and CostoTotAct at their loaded '0' values, because FiltrarXFechas sets costs
    ''' from the exits instead.
    ''' </summary>
    Private Function ObtenerPadresEHijosXFechas(ByVal ordenPP_x As String, ByVal codigoPadre_x As String) As DataTable
        Dim dttRes As DataTable
        Dim dttHijosPrimerNivel As DataTable = dttDatosPPCostoMP.Clone

        Dim filtroHijos As String = "orden_prod = '" & ordenPP_x & "' AND padrePP = '" & codigoPadre_x & "'"
        Dim rowsHijosPrimerNivel() As DataRow = dttDatosPPCostoMP.Select(filtroHijos)

        For o As Integer = 0 To rowsHijosPrimerNivel.Count - 1 Step 1
            dttHijosPrimerNivel.ImportRow(rowsHijosPrimerNivel(o))

            Dim dttHijos As New DataTable
            dttHijos = ObtenerPadresEHijosXFechas(ordenPP_x, Trim(rowsHijosPrimerNivel(o)("codigoPP")))

            If dttHijos.Rows.Count > 0 Then
                For Each rowHijo As DataRow In dttHijos.Rows
                    dttHijosPrimerNivel.ImportRow(rowHijo)
                Next
            End If
        Next

        dttRes = dttHijosPrimerNivel
        Return dttRes
    End Function

    Private Sub BackgroundWorker2_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        Try
            ' The path is decided by txtOP at run time, which BuscarXFecha blanks and BuscarXOP
            ' leaves filled.
            If txtOP.Text.Trim <> "" Then
                FiltrarXOP(txtOP.Text.Trim)
            Else
                FiltrarXFechas()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub BackgroundWorker2_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        Try
            ' Binding happens here, on the UI thread, after the worker has finished building the
            ' table.
            dgvRepCostoMP.DataSource = dttDatosFiltrados

            txtCosPPlan.Text = "0"
            txtCosPReal.Text = "0"

            Dim i As Integer
            ' Totals are accumulated through the text boxes: rows costing 25 and 40 leave
            ' txtCosPPlan at 65. Parents and descendants all count toward the totals.
            For i = 0 To dgvRepCostoMP.RowCount - 1
                txtCosPPlan.Text = CDec(txtCosPPlan.Text) + CDec(dgvRepCostoMP.Rows(i).Cells("CostoTotPlan").Value)
                txtCosPReal.Text = CDec(txtCosPReal.Text) + CDec(dgvRepCostoMP.Rows(i).Cells("CostoTotAct").Value)
            Next

            ICLSLlenaControl.TrimDataGridView(dgvRepCostoMP)

            ICLSLlenaControl.Mensaje(lblMensajes, picMensajes, "", 8)
            ICLSLlenaControl.BloqueaControl(Me, False)


        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub tstImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstImprimir.Click

    End Sub

End Class
End Namespace
