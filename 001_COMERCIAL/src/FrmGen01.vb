' Lets the user load opening lot stock: they pick a warehouse and a product by code, either typed
' or found through the F3 search, enter a lot and a quantity, collect rows in dgvLotesD, and then
' write every row into acumuladolotesTK. The SQL text depends on OdbConnection.sTipoSistema:
' "AdminPAQ" gets Visual FoxPro style literals (TextoLiteralVfp, {^...} dates, {} for no date),
' and any other value gets doubled quotes, quoted yyyyMMdd dates and NULL. The ids of the last
' chosen product and warehouse live in idProd and idAlmacen until a row is added, so a row takes
' whatever ids were set last. F3 searches pass their parameters through the shared
' OdbConnection.G* fields and read results back from FrmGen002_Busquedas.
Namespace COMERCIAL
Public Class FrmGen01
    Dim ICLSLlenaControl As New CLSLlenaControl
    Dim ICLSDevuelveDts As New CLSdevuelveDts
    Dim ICLSConfiguraControl As New CLSConfiguraControl
    Dim ICLSManttoTablas As New ClsManttoTablas
    ''' <summary>
    ''' Set by ConProducto or by a successful typed lookup, and copied into the hidden CIDPRODU01
    ''' column by tstAgregar; neither a failed lookup, a blank code nor LimpiaPantalla resets it.
    ''' </summary>
    Dim idProd As String
    ''' <summary>
    ''' Same life cycle as idProd, for the warehouse; copied into the CIDALMACEN column and used in
    ''' the duplicate check.
    ''' </summary>
    Dim idAlmacen As String
    Dim dtLotes As New DataTable
    ''' <summary>
    ''' Lookups on leaving the code boxes run only while this flag is 0. A key other than F3 in the
    ''' product or the warehouse box sets 0, so a typed code is looked up; F3 sets 1 in the product
    ''' box and 2 in the warehouse box, its search having filled the code. It starts at 1, so leaving
    ''' the product box does nothing until a key is pressed in it.
    ''' </summary>
    Dim BbanderaF3 As Byte = 1
    ''' <summary>
    ''' The worker is disposed when the window handle goes away.
    ''' </summary>
    Private Sub FRMGEN05_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
        BackgroundWorker1.Dispose()
    End Sub

    ''' <summary>
    ''' Sets up the form with its caption and shows the initial status message.
    ''' </summary>
    Private Sub FRMGEN05_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ICLSConfiguraControl.InicializaForm(Me, "Cargar Inventario")
        ICLSLlenaControl.Mensaje(Mensajes, mensaje, "", 0)
    End Sub


    ''' <summary>
    ''' Key filtering for the code boxes and the lot box goes through CLSLlenaControl.Letras, and
    ''' for the quantity box through numeros.
    ''' </summary>
    Private Sub txtCodigoP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigoP.KeyPress
        ICLSLlenaControl.Letras(e, txtCodigoP)
    End Sub

    Private Sub TxtAlm_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtAlm.KeyPress
        ICLSLlenaControl.Letras(e, TxtAlm)
    End Sub

    Private Sub txtcantidad_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtcantidad.KeyPress
        ICLSLlenaControl.numeros(e, txtcantidad)
    End Sub
    ''' <summary>
    ''' An empty quantity becomes 0 because tstAgregar compares txtcantidad.Text with the number 0,
    ''' and an empty string cannot be converted to a number for that comparison.
    ''' </summary>
    Private Sub txtcantidad_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtcantidad.LostFocus
        If Me.txtcantidad.Text = "" Then
            Me.txtcantidad.Text = 0
        End If
    End Sub


    Private Sub txtLote_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLote.KeyPress
        ICLSLlenaControl.Letras(e, txtLote)
    End Sub

    ''' <summary>
    ''' The search runs inside KeyDown. Setting the flag to 1 first makes the LostFocus that follows
    ''' skip the typed-code lookup, so the values the search filled are not looked up again.
    ''' </summary>
    Private Sub txtCodigoP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigoP.KeyDown
        If e.KeyCode = Keys.F3 Then
            BbanderaF3 = 1
            ICLSLlenaControl.Mensaje(Mensajes, mensaje, "", 3)
            ConProducto()
        Else
            BbanderaF3 = 0
        End If
    End Sub
    Private Sub TxtAlm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtAlm.KeyDown
        If e.KeyCode = Keys.F3 Then
            BbanderaF3 = 2
            ICLSLlenaControl.Mensaje(Mensajes, mensaje, "", 2)
            ConAlmacen()
        Else
            BbanderaF3 = 0
        End If
    End Sub


    ''' <summary>
    ''' The search buttons open the same searches as F3 but leave BbanderaF3 unchanged.
    ''' </summary>
    Private Sub cmdF3P_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdF3P.Click
        ICLSLlenaControl.Mensaje(Mensajes, mensaje, "", 35)
        ConProducto()
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ICLSLlenaControl.Mensaje(Mensajes, mensaje, "", 3)
        ConAlmacen()
    End Sub

    ''' <summary>
    ''' A typed code is looked up only when the last key in the box was not F3. After the lookup an
    ''' empty name means no match. A blank code clears the name but leaves idProd as it was.
    ''' </summary>
    Private Sub txtCodigoP_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigoP.LostFocus
        Try
            If BbanderaF3 = 0 Then
                If Trim(Me.txtCodigoP.Text) <> "" Then
                    DevuelveIdProducto()
                    If txtNombreP.Text = "" Then
                        ICLSLlenaControl.Mensaje(Mensajes, mensaje, "Registro no encontrado", 30)
                        txtNombreP.Text = ""
                    End If
                Else
                    txtNombreP.Text = ""
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same flow as txtCodigoP_LostFocus, for the warehouse code, name and idAlmacen.
    ''' </summary>
    Private Sub TxtAlm_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAlm.LostFocus
        Try
            If BbanderaF3 = 0 Then
                If Trim(Me.TxtAlm.Text) <> "" Then
                    DevuelveIdAlmacen()
                    If txtNombreAlm.Text = "" Then
                        ICLSLlenaControl.Mensaje(Mensajes, mensaje, "Registro no encontrado", 29)
                        txtNombreAlm.Text = ""
                    End If
                Else
                    txtNombreAlm.Text = ""
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the shared search parameters for the active system: GCampo1 is the code column,
    ''' GCampo2 the name column, GCampo3 the id column, Gtabla the table, and GCondicion a filter
    ''' that ends in an open "and". BuscaF3 then runs the search, and its results come back through
    ''' FrmGen002_Busquedas. Only this search has a third branch, using orgProduct; the typed lookup
    ''' treats every non-AdminPAQ system as admProductos.
    ''' </summary>
    Private Sub ConProducto()
        Try

            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                OdbConnection.GCampo1 = "Ccodigop01"
                OdbConnection.GCampo2 = "Cnombrep01"
                OdbConnection.GCampo3 = "Cidprodu01"
                OdbConnection.Gtabla = "Mgw10005"
                OdbConnection.GCondicion = "Where CSTATUSP01=1 AND CTIPOPRO01=1 and "
            ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                OdbConnection.GCampo1 = "CCODIGOPRODUCTO"
                OdbConnection.GCampo2 = "CNOMBREPRODUCTO"
                OdbConnection.GCampo3 = "CIDPRODUCTO"
                OdbConnection.Gtabla = "admProductos"
                OdbConnection.GCondicion = "Where CSTATUSPRODUCTO=1 AND CTIPOPRODUCTO=1 and "
            Else
                OdbConnection.GCampo1 = "ProductKey"
                OdbConnection.GCampo2 = "ProductName"
                OdbConnection.GCampo3 = "ProductID"
                OdbConnection.Gtabla = "orgProduct"
                OdbConnection.GCondicion = "Where ProductTypeID=2 AND (DiscontinuedOn is null or DiscontinuedOn > GETDATE()) and "
            End If

            ICLSConfiguraControl.BuscaF3(Me.txtCodigoP, 0, 0, Nothing)
            ' The code, description and id are copied back even when the description is empty, so
            ' idProd always takes the search's identifier.
            Me.txtCodigoP.Text = Trim(FrmGen002_Busquedas.GCodigo)
            Me.txtNombreP.Text = Trim(FrmGen002_Busquedas.GDescripcion)
            Me.idProd = Trim(FrmGen002_Busquedas.Gidentificador)
            If Me.txtNombreP.Text <> "" Then
                Me.idProd = Trim(FrmGen002_Busquedas.Gidentificador)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Looks up a typed product code among active products of type 1. The code is escaped for the
    ''' dialect in use: for O'RING, AdminPAQ gets 'O' + CHR(39) + 'RING' and the other branch gets
    ''' 'O''RING'. The non-AdminPAQ columns are aliased to the AdminPAQ names, so the loop below can
    ''' read both by the same names.
    ''' </summary>
    Private Sub DevuelveIdProducto()
        Dim ds As DataSet
        Dim dt As New DataTable
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            ds = ICLSDevuelveDts.DevuelveDTS("Cnombrep01, Cidprodu01", "MGW10005", "WHERE Ccodigop01 ='" & TextoLiteralVfp(Me.txtCodigoP.Text) & "' and CSTATUSP01=1 AND CTIPOPRO01=1", 2)
        Else
            ds = ICLSDevuelveDts.DevuelveDTS("CNOMBREPRODUCTO as Cnombrep01, CIDPRODUCTO as Cidprodu01", "admProductos", "WHERE CCODIGOPRODUCTO ='" & Me.txtCodigoP.Text.Replace("'", "''") & "' and CSTATUSPRODUCTO=1 AND CTIPOPRODUCTO=1", 2)
        End If
        dt = ds.Tables(0)

        ' If several rows match, the loop leaves the values of the last one. With no rows only the
        ' name is cleared, which callers treat as not found.
        If Not dt.Rows.Count < 1 Then
            For Each row As DataRow In dt.Rows
                Me.txtNombreP.Text = row("Cnombrep01")
                Me.idProd = row("Cidprodu01")
            Next
        Else 'sino
            Me.txtNombreP.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Search parameters for warehouses. The AdminPAQ and COMERCIAL conditions are a bare "Where"
    ''' and add no filter; the third branch limits warehouses to the company in
    ''' OdbConnection.iIdEmpresa.
    ''' </summary>
    Private Sub ConAlmacen()
        Try
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                OdbConnection.GCampo1 = "CCODIGOA01"
                OdbConnection.GCampo2 = "CNOMBREA01"
                OdbConnection.GCampo3 = "CIDALMACEN"
                OdbConnection.Gtabla = "Mgw10003"
                OdbConnection.GCondicion = " Where"
            ElseIf OdbConnection.sTipoSistema = "LORLEREL I COMERCIAL" Then
                OdbConnection.GCampo1 = "CCODIGOALMACEN"
                OdbConnection.GCampo2 = "CNOMBREALMACEN"
                OdbConnection.GCampo3 = "CIDALMACEN"
                OdbConnection.Gtabla = "admAlmacenes"
                OdbConnection.GCondicion = " Where"
            Else
                OdbConnection.GCampo1 = "DepotID"
                OdbConnection.GCampo2 = "DepotName"
                OdbConnection.GCampo3 = "DepotID"
                OdbConnection.Gtabla = "orgDepot"
                OdbConnection.GCondicion = " Where OwnedBusinessEntityID = " & OdbConnection.iIdEmpresa & " and"
            End If

            ICLSConfiguraControl.BuscaF3(Me.TxtAlm, 0, 1, Nothing)
            Me.TxtAlm.Text = Trim(FrmGen002_Busquedas.GCodigo)
            Me.txtNombreAlm.Text = Trim(FrmGen002_Busquedas.GDescripcion)
            Me.idAlmacen = Trim(FrmGen002_Busquedas.Gidentificador)
            If Me.txtNombreAlm.Text <> "" Then
                Me.idAlmacen = Trim(FrmGen002_Busquedas.Gidentificador)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Looks up a typed warehouse code with the same escaping as DevuelveIdProducto.
    ''' </summary>
    Private Sub DevuelveIdAlmacen()
        Dim ds As DataSet
        Dim dt As New DataTable
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            ds = ICLSDevuelveDts.DevuelveDTS("CNOMBREA01, CIDALMACEN", "MGW10003", "WHERE CCODIGOA01 ='" & TextoLiteralVfp(Me.TxtAlm.Text) & "'", 3)
        Else
            ds = ICLSDevuelveDts.DevuelveDTS("CNOMBREALMACEN,CIDALMACEN", "admAlmacenes", "WHERE CCODIGOALMACEN ='" & Me.TxtAlm.Text.Replace("'", "''") & "'", 4)
        End If

        dt = ds.Tables(0)

        If Not dt.Rows.Count < 1 Then
            For Each row As DataRow In dt.Rows
                ' The name is read by position because its column is CNOMBREA01 in one branch and
                ' CNOMBREALMACEN in the other, while CIDALMACEN has the same name in both.
                Me.txtNombreAlm.Text = row(0)
                Me.idAlmacen = row("CIDALMACEN")
            Next
        Else 'sino
            Me.txtNombreAlm.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Adds one grid row from the entry boxes. The quantity test is numeric, so "0" and "0.0" both
    ''' count as missing.
    ''' </summary>
    Private Sub tstAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstAgregar.Click
        Try
            If TxtAlm.Text = "" Or txtCodigoP.Text = "" Or txtLote.Text = "" Or txtcantidad.Text = 0 Then
                ICLSLlenaControl.Mensaje(Mensajes, mensaje, "Faltan datos para el registro...", 5)
                Exit Sub
            End If

            ICLSLlenaControl.Mensaje(Mensajes, mensaje, "", 24)
            ICLSLlenaControl.Mensaje(Mensajes, mensaje, "", 3)

            ' RowCount read before Rows.Add is the index the appended row receives, and the cells
            ' below are filled through that index.
            Dim Columns As Integer = dgvLotesD.RowCount
            ' A row is refused when the product code, lot and warehouse id all match an existing
            ' row. For example, product A with lot L1 in warehouse id 5 is rejected if that row
            ' already exists, but is accepted for warehouse id 6.
            For iqw = 0 To dgvLotesD.Rows.Count - 1 Step 1
                If Trim(CType(dgvLotesD.Rows(iqw).Cells("Producto").Value, String)) = Trim(txtCodigoP.Text) And dgvLotesD.Rows(iqw).Cells("Lote").Value = txtLote.Text And dgvLotesD.Rows(iqw).Cells("CIDALMACEN").Value = idAlmacen Then
                    ICLSLlenaControl.Mensaje(Mensajes, mensaje, "Error... El Producto " & Trim(txtCodigoP.Text) & " ya existe con el lote ...", 21)
                    Exit Sub
                End If
            Next
            dgvLotesD.Rows.Add()
            dgvLotesD.Rows(Columns).Cells("Codigo").Value = Trim(Me.TxtAlm.Text)
            dgvLotesD.Rows(Columns).Cells("Descripcion").Value = Trim(Me.txtNombreAlm.Text)
            dgvLotesD.Rows(Columns).Cells("Producto").Value = Trim(Me.txtCodigoP.Text)
            dgvLotesD.Rows(Columns).Cells("Lote").Value = Trim(Me.txtLote.Text)
            dgvLotesD.Rows(Columns).Cells("Cantidad").Value = Trim(Me.txtcantidad.Text)
            ' Disp, CIDPRODU01 and CIDALMACEN carry values the user does not type; the two ids
            ' come from the fields set during the last lookup or search.
            dgvLotesD.Rows(Columns).Cells("Disp").Value = 1
            dgvLotesD.Rows(Columns).Cells("CIDPRODU01").Value = Me.idProd
            dgvLotesD.Rows(Columns).Cells("CIDALMACEN").Value = Me.idAlmacen

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' After confirmation, removes the row that holds the current cell.
    ''' </summary>
    Private Sub tstEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstEliminar.Click
        Try
            If dgvLotesD.Rows.Count = 0 Then
                ICLSLlenaControl.Mensaje(Mensajes, mensaje, "No se puede Eliminar por falta de registros", 2)
            Else
                ICLSLlenaControl.Mensaje(Mensajes, mensaje, "", 24)
                If MsgBox("Deseas eliminar el renglon seleccionado", vbQuestion + vbYesNo, "") = vbYes Then
                    Me.dgvLotesD.Rows.RemoveAt(dgvLotesD.CurrentCell.RowIndex)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
   
    ''' <summary>
    ''' Writes each grid row as its own INSERT once the user answers Yes (MsgBox result 6).
    ''' cunidades and existencia both get the quantity, fechae and ufentrada both get the server
    ''' time read for that row, disponible is 1, excedente is 0, and ufsalida is left empty. If an
    ''' insert throws, the loop stops at that row, the rows before it have already been sent, and
    ''' the screen is not cleared.
    ''' </summary>
    Private Sub tstGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstGravar.Click
        Try
            If Me.dgvLotesD.Rows.Count > 0 Then
                If MsgBox("Desea Guardar la información ...", MsgBoxStyle.YesNo, "") = 6 Then
                    Dim producto As Integer
                    Dim Existencia As Double
                    Dim Lote As String
                    Dim Almacen As Integer
                    Dim Fecha As Date
                    For y = 0 To (Me.dgvLotesD.Rows.Count - 1)
                        producto = CType(Me.dgvLotesD.Rows(y).Cells("CIDPRODU01").Value, Integer)
                        Existencia = Me.dgvLotesD.Rows(y).Cells("Cantidad").Value
                        Lote = CType(Me.dgvLotesD.Rows(y).Cells("Lote").Value, String)
                        Fecha = ICLSLlenaControl.FechaServer
                        Almacen = CType(Me.dgvLotesD.Rows(y).Cells("CIDALMACEN").Value, Integer)
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            ' FoxPro syntax: the date is written as a {^yyyy/MM/dd HH:mm:ss}
                            ' datetime literal and {} is an empty date.
                            ICLSManttoTablas.operacion("INSERT INTO acumuladolotesTK (cidprodu01,cunidades,lote,fechae,ufentrada,ufsalida,disponible,existencia,cidalmacen,excedente) VALUES (" & producto & "," & Existencia & ",'" & TextoLiteralVfp(Lote) & "'," & Fecha.ToString("{^yyyy/MM/dd HH:mm:ss}") & "," & Fecha.ToString("{^yyyy/MM/dd HH:mm:ss}") & ", {}, 1," & Existencia & "," & Almacen & ",0)")
                        Else
                            ' The other dialect quotes the date as yyyyMMdd HH:mm:ss and stores
                            ' NULL for ufsalida.
                            ICLSManttoTablas.operacion("INSERT INTO acumuladolotesTK (cidprodu01,cunidades,lote,fechae,ufentrada,ufsalida,disponible,existencia,cidalmacen,excedente) VALUES (" & producto & "," & Existencia & ",'" & Lote.Replace("'", "''") & "','" & Fecha.ToString("yyyyMMdd HH:mm:ss") & "','" & Fecha.ToString("yyyyMMdd HH:mm:ss") & "',NULL, 1," & Existencia & "," & Almacen & ",0)")

                        End If
                    Next
                    MessageBox.Show("Información Guardada, puede continuar ...", "Atención", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    LimpiaPantalla()
                End If
            Else
                ICLSLlenaControl.Mensaje(Mensajes, mensaje, "No existen datos para guardar", 19)
            End If
                
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Makes text safe inside a single-quoted FoxPro literal: each quote closes the literal, adds
    ''' CHR(39) and opens a new literal, so the caller's surrounding quotes stay balanced. Nothing
    ''' is returned unchanged.
    ''' </summary>
    Private Function TextoLiteralVfp(ByVal valor As String) As String
        If valor Is Nothing Then
            Return valor
        End If
        Return valor.Replace("'", "' + CHR(39) + '")
    End Function
    ''' <summary>
    ''' Clears the entry boxes and the grid after a save. The quantity goes back to "0" to match the
    ''' numeric check in tstAgregar; idProd, idAlmacen and BbanderaF3 keep their values.
    ''' </summary>
    Private Sub LimpiaPantalla()
        Me.TxtAlm.Text = ""
        Me.txtNombreAlm.Text = ""
        Me.txtCodigoP.Text = ""
        Me.txtNombreP.Text = ""
        Me.txtLote.Text = ""
        Me.txtcantidad.Text = "0"
        Me.dgvLotesD.Rows.Clear()
        ICLSLlenaControl.Mensaje(Mensajes, mensaje, "", 8)
    End Sub

    ''' <summary>
    ''' Closes the window; rows still in the grid that were never saved are not written.
    ''' </summary>
    Private Sub tstSalir1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstSalir1.Click
        Me.Close()
    End Sub

End Class
End Namespace
