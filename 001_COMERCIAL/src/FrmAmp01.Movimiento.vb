Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports AdvancedDataGridView

Namespace COMERCIAL
Partial Public Class FrmAmp01
    Inherits System.Windows.Forms.Form

    Private Sub dgvDevCapas_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDevCapas.CurrentCellDirtyStateChanged

    End Sub

    Private Sub dgvCapas_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgvCapas.KeyPress

    End Sub

    Private Sub dgvCapas_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvCapas.KeyDown
        ' This parses as (sMovimiento = "Entrada") = False, so Delete can remove a row only when
        ' the movement is not an entry.
        If sMovimiento = "Entrada" = False Then
            ' Key code 46 is Delete.
            If e.KeyCode = 46 Then
                If MsgBox("Realmente deseas eliminar el registro seleccionado", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    dgvCapas.Rows.Remove(dgvCapas.CurrentRow)
                End If
            End If
        End If

        ' Key code 13 is Enter. The line's data is copied only when the component's stock in
        ' column 4 covers the quantity in column 3.
        If e.KeyCode = 13 Then
            If (DgvComponente.Item(4, DgvComponente.CurrentRow.Index).Value >= dgvCapas.Item(3, dgvCapas.CurrentRow.Index).Value) = True Then
                ' Copies component column 9 into column 19 of the current line.
                dgvCapas.Item(19, dgvCapas.CurrentRow.Index).Value = DgvComponente.Item(9, DgvComponente.CurrentRow.Index).Value
            Else
                MsgBox("La cantidad no debe ser mayor a las existencias")
            End If
        End If
    End Sub

    Private Sub TxtTipo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTipo.KeyDown
        ' And binds before Or, so this is F3 (114) or any key code from 58 to 122, which covers
        ' letters as well as function keys.
        If e.KeyCode = 114 Or e.KeyValue < 123 = True And e.KeyValue > 57 = True Then
            buscaTipo()
        End If
    End Sub

    Private Sub txtCodConcep_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodConcep.KeyDown
        If e.KeyCode = 114 Or e.KeyValue < 123 = True And e.KeyValue > 57 = True Then
            buscarConcepto()
        End If
    End Sub

    Private Sub TxtCodigo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCodigo.KeyDown
        If e.KeyCode = 114 Or e.KeyValue < 123 = True And e.KeyValue > 57 = True Then
            Call Button3_Click(sender, e)
        End If
    End Sub

    Private Sub Button1_Click_3(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlanea.Click
        If CmbOrdPro.Text <> "" Then
            ' The flag in configuration row 44 for document type 102 decides whether planned
            ' produced quantities are filled in. The tracking panel still toggles when the flag is
            ' off.
            If CBool(iclsDevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "WHERE ident=44 AND ctipodoc=102", "S").Trim) = True Then
                Dim sCad As String
                Dim sEntrada As String
                ' The order text puts "_" before the series only when a series exists. sCad adds
                ' the same separator so the SQL key matches the text, e.g. order 3, folio A12,
                ' type OP, series X gives "3A12->OP_X".
                If CmbOrdPro.Text.Contains("_") = True Then
                    sCad = "'_'"
                Else
                    sCad = "''"
                End If

                sEntrada = iclsDevuelveDts.DevuelveValor("sum(totalprod)", "planea_produccion", "WHERE RTRIM(LTRIM(STR(orden))) +LTRIM(RTRIM(folio)) + '->' + RTRIM(LTRIM(tipodoc))+" + sCad + "+RTRIM(LTRIM(seriedoc)) = '" + CmbOrdPro.Text.Replace("'", "''") + "'", "S")
                ' A sum over no rows comes back as the text "NULL", which is treated as nothing
                ' produced.
                If sEntrada = "NULL" Then
                    sEntrada = "0"
                End If

                ' Seeds totalprod from cantidad only while the order's total is zero. Once any
                ' quantity is recorded, this no longer overwrites it.
                If CDbl(sEntrada) = 0 Then
                    Dim dtDatosEnt As DataTable = iclsDevuelveDts.DevuelveDTS("ident,cantidad", "planea_produccion", "WHERE LTRIM(STR(orden)) + RTRIM(LTRIM(folio)) + '->' + RTRIM(LTRIM(tipodoc))+" + sCad + "+RTRIM(LTRIM(seriedoc)) = '" + CmbOrdPro.Text.Replace("'", "''") + "'", 0).Tables(0)
                    For i2 As Integer = 0 To dtDatosEnt.Rows.Count - 1
                        iclsManttoTablas.operacion("UPDATE planea_produccion SET totalprod=" & dtDatosEnt(i2)(1) & " WHERE ident=" & dtDatosEnt(i2)(0))
                    Next
                End If
            End If

            seguimiento(btnPlanea, "General")
        Else
            MsgBox("Debes elegir una orden de producción", MsgBoxStyle.OkOnly)
        End If
    End Sub

    Private Sub seguimiento(ByVal btnSegui As Button, ByVal sTipo As String)
        ' The button text holds the state: ">>" opens and loads the panel, and "<<" hides it.
        If btnSegui.Text = ">>" Then
            btnSegui.Text = "<<"

            If sTipo = "General" Then
                pnlSeguimiento.Location = New System.Drawing.Point(411, 93)
            Else
                pnlSeguimiento.Location = New System.Drawing.Point(111, 210)
            End If

            pnlSeguimiento.Visible = True
            TreeGridView1.Nodes.Clear()

            Dim dtDatosEnt As DataTable
            If sTipo = "General" Then
                ' AdminPAQ data uses mgw10005 and IIF. Other systems use admProductos and CASE, so
                ' both branches must keep the same order-key expression.
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ' The general view starts from root rows (padre='0'), and on AdminPAQ only
                    ' from sections 1 and 2.
                    dtDatosEnt = iclsDevuelveDts.DevuelveDTS("CCODIGOP01,mgw10005.CNOMBREP01,salida_act,ent_prod", "planea_produccion inner join mgw10005 on planea_produccion.idprodu01=mgw10005.CIDPRODU01", "where IIF(SERIEDOC='' or SERIEDOC=NULL,LTRIM(rtrim( str(orden)))+ RTRIM(LTRIM(folio))+'->'+RTRIM(LTRIM(tipodoc)),RTRIM(LTRIM(str(orden)))+ RTRIM(LTRIM(folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc))) = '" & CmbOrdPro.Text.Trim.Replace("'", "''") & "' and padre='0' and (seccion = 1 or seccion = 2)", 1).Tables(0)
                Else
                    dtDatosEnt = iclsDevuelveDts.DevuelveDTS("CCODIGOPRODUCTO,admProductos.CNOMBREPRODUCTO,salida_act,ent_prod", "planea_produccion inner join admProductos on planea_produccion.idprodu01=admProductos.CIDPRODUCTO", "where case when SERIEDOC='' or SERIEDOC IS NULL then LTRIM(rtrim( str(orden)))+ RTRIM(LTRIM(folio))+'->'+RTRIM(LTRIM(tipodoc)) else RTRIM(LTRIM(str(orden)))+ RTRIM(LTRIM(folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) end = '" & CmbOrdPro.Text.Trim.Replace("'", "''") & "' and padre='0'", 2).Tables(0)
                End If
            Else
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    ' The individual view starts from the row of the typed component code.
                    dtDatosEnt = iclsDevuelveDts.DevuelveDTS("CCODIGOP01,mgw10005.CNOMBREP01,salida_act,ent_prod", "planea_produccion inner join mgw10005 on planea_produccion.idprodu01=mgw10005.CIDPRODU01", "where IIF(SERIEDOC='' or SERIEDOC=NULL,LTRIM(rtrim( str(orden)))+ RTRIM(LTRIM(folio))+'->'+RTRIM(LTRIM(tipodoc)),RTRIM(LTRIM(str(orden)))+ RTRIM(LTRIM(folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc))) = '" & CmbOrdPro.Text.Trim.Replace("'", "''") & "' and ccodigop01='" & TxtCodigo.Text.Replace("'", "''") & "'", 0).Tables(0)
                Else
                    dtDatosEnt = iclsDevuelveDts.DevuelveDTS("CCODIGOPRODUCTO,admProductos.CNOMBREPRODUCTO,salida_act,ent_prod", "planea_produccion inner join admProductos on planea_produccion.idprodu01=admProductos.CIDPRODUCTO", "where case when SERIEDOC='' or SERIEDOC IS NULL then LTRIM(rtrim( str(orden)))+ RTRIM(LTRIM(folio))+'->'+RTRIM(LTRIM(tipodoc)) else RTRIM(LTRIM(str(orden)))+ RTRIM(LTRIM(folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) end = '" & CmbOrdPro.Text.Trim.Replace("'", "''") & "' and ccodigoproducto='" & TxtCodigo.Text.Replace("'", "''") & "'", 3).Tables(0)
                End If
            End If

            ' Only the first row becomes the root node. With no rows, the panel shows an empty
            ' tree.
            If dtDatosEnt.Rows.Count > 0 Then
                AgregarNodo("", dtDatosEnt(0).Item(0), dtDatosEnt(0).Item(1), CDbl(dtDatosEnt(0).Item(2)), CDbl(dtDatosEnt(0).Item(3)), sTipo)
            End If
        Else
            btnSegui.Text = ">>"
            pnlSeguimiento.Visible = False
        End If
    End Sub


    Private Sub pnlMovCapas_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMovCapas.MouseMove
        Me.Cursor = Cursors.Arrow
        If dragging = True Then
            ' e.X and e.Y are relative to the panel, so it moves by the offset from the grab
            ' point. Grabbing at x=10 and moving to x=25 shifts it 15 pixels right.
            Me.pnlMovCapas.Location = New System.Drawing.Point(Me.pnlMovCapas.Location.X + e.X - Me.posicionX, Me.pnlMovCapas.Location.Y + e.Y - Me.posicionY)
            Me.Refresh()
        End If
    End Sub

    Private Sub pnlMovCapas_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMovCapas.MouseDown
        dragging = True
        posicionX = e.X
        posicionY = e.Y
    End Sub

    Private Sub Label19_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label19.Click

    End Sub

    Private Sub TreeGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles TreeGridView1.CellContentClick

    End Sub

    Private Sub btnPlanea2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlanea2.Click
        ' Both the order and the component code are needed to filter the individual view.
        If CmbOrdPro.Text <> "" And TxtCodigo.Text <> "" Then
            seguimiento(btnPlanea2, "Individual")
        Else
            MsgBox("Debes elegir una orden de producción y el componente", MsgBoxStyle.OkOnly)
        End If
    End Sub

    Private Sub Button1_Click_4(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Both buttons share one panel, so both reset to ">>" and the next click on either reopens
        ' it.
        btnPlanea.Text = ">>"
        btnPlanea2.Text = ">>"

        pnlSeguimiento.Visible = False
    End Sub

    Private Sub TxtTipo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtTipo.TextChanged

    End Sub

    Private Sub pnlMovCapas_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMovCapas.MouseUp
        dragging = False
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub dtpFechaDev_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFechaDev.LostFocus
        dtpFechaDev.Visible = False
        ponerFechaCapa(dgvDevCapas, dtpFechaDev)
    End Sub

    Private Sub dgvDevCapas_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDevCapas.GotFocus

    End Sub
    ''' <summary>
    ''' Opens the form for the movement the menu chose: M33002 sets tipoMovimiento "Salida"
    ''' (issue of materials to an order), M33001 "Entrada" (their return).
    ''' </summary>
    Private Sub FrmAmp01_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sMovimiento = OdbConnection.tipoMovimiento
        iDecimal = OdbConnection.iDecimalesUnidades
        If sMovimiento = "Salida" Then
            IClsConfiguraControl.InicializaForm(Me, "Insumos ->> Salidas")
        Else
            IClsConfiguraControl.InicializaForm(Me, "Insumos ->> Devoluciones")
        End If
        tsbNuevo_Click(sender, e)
    End Sub

    Private Sub tsbNuevo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbNuevo.Click
        TxtTipo.Clear()
        txtCodConcep.Clear()
        txtDesConcep.Clear()
        CmbOrdPro.Items.Clear()
        CmbOrdPro.Text = ""
        TxtCodigo.Clear()
        DgvComponente.Rows.Clear()
        DgvEntradas.Rows.Clear()
        lSustitutos.Clear()
        sIdConcep = ""
        serie = ""
        ICLSLlenacontrol.Mensaje(lblInfo, picMsg, "", 0)
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        Me.Close()
    End Sub

    Private Sub btnMovimiento_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMovimiento.Click
        buscaTipo()
    End Sub

    Private Sub btnProd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnProd.Click
        buscarConcepto()
    End Sub

    Private Sub btnComponente_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnComponente.Click
        Button3_Click(sender, e)
    End Sub

    ''' <summary>
    ''' The movement type is the concept of the document that Guardar writes (32 entries, 33 issues).
    ''' </summary>
    Private Sub buscaTipo()
        buscarConcepto(True)
    End Sub

    ''' <summary>
    ''' F3 over the host's order concepts (document type 2): the chosen concept gives sIdConcep and
    ''' its open orders fill CmbOrdPro. With bTipo, F3 over the concepts of the movement's document
    ''' type (32 entries, 33 issues): the chosen concept gives serie, its warehouse idAlmacen.
    ''' </summary>
    Private Sub buscarConcepto(Optional ByVal bTipo As Boolean = False)
        Try
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                OdbConnection.GCampo1 = "Ccodigoc01"
                OdbConnection.GCampo2 = "Cnombrec01"
                OdbConnection.Gtabla = "Mgw10006"
                OdbConnection.GCampo3 = "Cidconce01"
                OdbConnection.GCondicion = If(Not bTipo, "WHERE Ciddocum01 = 2 AND ", If(sMovimiento = "Salida", "WHERE Ciddocum01 = 33 AND ", "WHERE Ciddocum01 = 32 AND "))
            Else
                OdbConnection.GCampo1 = "CCODIGOCONCEPTO"
                OdbConnection.GCampo2 = "CNOMBRECONCEPTO"
                OdbConnection.Gtabla = "admConceptos"
                OdbConnection.GCampo3 = "CIDCONCEPTODOCUMENTO"
                OdbConnection.GCondicion = If(Not bTipo, "WHERE CIDDOCUMENTODE = 2 AND ", If(sMovimiento = "Salida", "WHERE CIDDOCUMENTODE = 33 AND ", "WHERE CIDDOCUMENTODE = 32 AND "))
            End If
            IClsConfiguraControl.BuscaF3(If(bTipo, TxtTipo, txtCodConcep), 1, 0, Nothing)
            If FrmGen002_Busquedas.GCodigo <> "" And bTipo Then
                TxtTipo.Text = FrmGen002_Busquedas.GDescripcion
                serie = FrmGen002_Busquedas.GCodigo
                idAlmacen = almacenConcepto(FrmGen002_Busquedas.Gidentificador)
            ElseIf FrmGen002_Busquedas.GCodigo <> "" Then
                txtCodConcep.Text = FrmGen002_Busquedas.GCodigo
                txtDesConcep.Text = FrmGen002_Busquedas.GDescripcion
                sIdConcep = FrmGen002_Busquedas.Gidentificador
                llenarTablas()
                CmbOrdPro.Items.Clear()
                For i As Integer = 0 To dtOrdProd.Rows.Count - 1
                    CmbOrdPro.Items.Add(dtOrdProd(i)(0).ToString.Trim)
                Next
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The concept's default warehouse (CIDALMASUM), read with the concept id as a parameter.
    ''' </summary>
    Private Function almacenConcepto(ByVal sIdConcepto As String) As String
        Dim oValor As Object
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            Dim cmd As New OleDb.OleDbCommand("SELECT Cidalmasum FROM Mgw10006 WHERE Cidconce01 = ?", OdbConnection.getConnection)
            cmd.Parameters.AddWithValue("p1", CInt(sIdConcepto))
            If cmd.Connection.State = ConnectionState.Closed Then cmd.Connection.Open()
            oValor = cmd.ExecuteScalar()
            cmd.Connection.Close()
        Else
            Dim cmd As New SqlClient.SqlCommand("SELECT CIDALMASUM FROM admConceptos WHERE CIDCONCEPTODOCUMENTO = @id", OdbConnection.getConnectionSQL)
            cmd.Parameters.AddWithValue("@id", CInt(sIdConcepto))
            If cmd.Connection.State = ConnectionState.Closed Then cmd.Connection.Open()
            oValor = cmd.ExecuteScalar()
            cmd.Connection.Close()
        End If
        Return If(oValor Is Nothing OrElse IsDBNull(oValor), "0", oValor.ToString.Trim)
    End Function

    ''' <summary>
    ''' F3 over the products of the chosen order (dtMovimientos, filled by llenarTablas), under the
    ''' names the search's grid binds (Codigo, Descripcion, Identificador). The chosen one gives
    ''' identif, and llenaMp lists its materials.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If CmbOrdPro.Text = "" Or dtMovimientos Is Nothing Then Exit Sub
            Dim sOrden As String = CmbOrdPro.Text.Trim
            If sOrden.Contains("->") Then sOrden = sOrden.Substring(0, sOrden.IndexOf("->"))
            Dim dtProductos As New DataTable
            dtProductos.Columns.Add("Codigo")
            dtProductos.Columns.Add("Descripcion")
            dtProductos.Columns.Add("Identificador")
            For Each dr As DataRow In dtMovimientos.Rows
                If dr(0).ToString.Trim = sOrden Then dtProductos.Rows.Add(dr(1).ToString.Trim, dr(2).ToString.Trim, dr(7).ToString.Trim)
            Next
            IClsConfiguraControl.BuscaF3(TxtCodigo, 0, 1, dtProductos)
            If FrmGen002_Busquedas.GCodigo <> "" Then
                TxtCodigo.Text = FrmGen002_Busquedas.GCodigo
                identif = CInt(FrmGen002_Busquedas.Gidentificador)
                llenaMp()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub CmbOrdPro_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbOrdPro.SelectedValueChanged
        TxtCodigo.Clear()
        DgvComponente.Rows.Clear()
    End Sub

    ''' <summary>
    ''' Quantity of a material already captured in DgvEntradas from one warehouse, so the stock
    ''' shown for a new row leaves out what earlier rows take.
    ''' </summary>
    Private Function buscaCodigo(ByVal sCodigo As String, ByVal sAlmacen As String) As Double
        Dim dSuma As Double = 0
        For i As Integer = 0 To DgvEntradas.RowCount - 1
            If CStr(DgvEntradas.Item(0, i).Value) = sCodigo And CStr(DgvEntradas.Item(7, i).Value) = sAlmacen Then
                dSuma += CDbl(DgvEntradas.Item(2, i).Value)
            End If
        Next
        Return dSuma
    End Function

    ''' <summary>
    ''' Quantity of a material already captured in DgvEntradas for the same order, product and
    ''' substitute mark (columns 4, 5 and 9 as tsbAceptarMovEnl writes them), so the requirement
    ''' shown leaves it out.
    ''' </summary>
    Private Function buscaRequerido(ByVal sCodigo As String, ByVal sProducto As String, ByVal sOrden As String, ByVal sSustituto As String, ByVal sNombre As String, ByVal iColumna As Integer) As Double
        Dim dSuma As Double = 0
        For i As Integer = 0 To DgvEntradas.RowCount - 1
            If CStr(DgvEntradas.Item(0, i).Value) = sCodigo And CStr(DgvEntradas.Item(4, i).Value) = sOrden And _
               CStr(DgvEntradas.Item(5, i).Value) = sProducto And CStr(DgvEntradas.Item(9, i).Value) = sSustituto Then
                dSuma += CDbl(DgvEntradas.Item(2, i).Value)
            End If
        Next
        Return dSuma
    End Function

    ''' <summary>
    ''' Clears the fields of the add-material panel; bAlmacen also clears the warehouse.
    ''' </summary>
    Private Sub limpiaMp(ByVal bAlmacen As Boolean)
        txtCodMp.Clear()
        txtDesMp.Clear()
        txtMpDescrip.Clear()
        txtMpCant.Clear()
        txtMpExis.Clear()
        If bAlmacen Then cmbAlmMp.Text = ""
    End Sub

    ''' <summary>
    ''' Number of serials marked "1" in column 1 of dgvSeries.
    ''' </summary>
    Private Sub totalSel()
        Dim s As Integer = 0
        For i As Integer = 0 To dgvSeries.RowCount - 1
            s += CInt(dgvSeries.Item(1, i).Value)
        Next
        txtCantidadSerie.Text = s
    End Sub

    ''' <summary>
    ''' Adds column 8 over the component rows of the same material (column 4); returns 1 when
    ''' that sum passes the row's total dTot, 0 otherwise.
    ''' </summary>
    Private Function totalLista(ByRef iCode As String, ByRef sDescr As String, ByRef dRes As Double, ByRef dTot As Double) As Byte
        Dim dSuma As Double = 0
        For i As Integer = 0 To DgvComponente.RowCount - 1
            If CStr(DgvComponente.Item(4, i).Value) = iCode Then dSuma += Val(DgvComponente.Item(8, i).Value)
        Next
        Return If(dSuma > dTot, CByte(1), CByte(0))
    End Function

    ''' <summary>
    ''' Moves every component row with a quantity (column 6) into DgvEntradas, in the column order
    ''' tsbAceptarMovEnl uses.
    ''' </summary>
    Private Sub agregar()
        For i As Integer = 0 To DgvComponente.RowCount - 1
            If Val(DgvComponente.Item(6, i).Value) > 0 Then
                DgvEntradas.Rows.Add(DgvComponente.Item(0, i).Value, DgvComponente.Item(1, i).Value, _
                                     FormatNumber(DgvComponente.Item(6, i).Value, iDecimal, TriState.True, TriState.False, TriState.True), _
                                     "", CmbOrdPro.Text, TxtCodigo.Text, DgvComponente.Item(3, i).Value, DgvComponente.Item(4, i).Value, _
                                     DgvComponente.Item(8, i).Value, DgvComponente.Item(9, i).Value, sSerie)
            End If
        Next
    End Sub

    Private Sub tsbElimina_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbElimina.Click
        If DgvEntradas.CurrentRow IsNot Nothing Then DgvEntradas.Rows.RemoveAt(DgvEntradas.CurrentRow.Index)
    End Sub

    ''' <summary>
    ''' Saves the captured rows as one movement document of the chosen concept, as FrmAlm05.Salidas
    ''' does: the pending transaction here, then the host document in bkwMovAlmacen, then the
    ''' planning totals when it ends. The toolbar stays locked while the worker runs.
    ''' </summary>
    Private Sub tsbGuardar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbGuardar.Click
        Try
            If serie = "" Or DgvEntradas.RowCount = 0 Then
                ICLSLlenacontrol.Mensaje(lblInfo, picMsg, "Faltan el concepto o los movimientos", 1)
                Exit Sub
            End If
            Dim dtFecha As Date = dtpfechaMov.Value
            OdbConnection.tipoMovimiento = sMovimiento
            iclsFuncionesSDK.guardarTransaccion(dtFecha.ToString("dd/MM/yyyy"), serie, DgvEntradas, "PRODUCCION", 0, "(Ninguno)", "", 1, 0, 8, "", 0, 1, sMovimiento, "MP", 1, "")
            Dim iCodDoct As Integer = CInt(iclsDevuelveDts.DevuelveValor("TOP 1 iddocto", "transacciodocto", "ORDER BY iddocto desc", "S").Trim)
            tstMenu.Enabled = False
            bkwMovAlmacen.RunWorkerAsync(New Object() {dtFecha, iCodDoct})
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The host document of the pending transaction that Guardar wrote (its date and iddocto come
    ''' in the argument); its result goes to RunWorkerCompleted.
    ''' </summary>
    Private Sub bkwMovAlmacen_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bkwMovAlmacen.DoWork
        Dim datos() As Object = CType(e.Argument, Object())
        iclsFuncionesSDK.iniciaSDK()
        e.Result = CLng(iclsFuncionesSDK.documentoAltonivel(iclsFuncionesSDK.FechaSDK(CDate(datos(0))), serie, DgvEntradas, "PRODUCCION", 0, "(Ninguno)", "", 1, 1, 0, "", 0, 0, CInt(datos(1)), 0, "", 1))
        iclsFuncionesSDK.terminaSDK()
    End Sub

    ''' <summary>
    ''' Back on the form: once the host document is made (result 0) the order's planning takes the
    ''' movement and the capture is cleared; the toolbar is given back in any case.
    ''' </summary>
    Private Sub bkwMovAlmacen_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bkwMovAlmacen.RunWorkerCompleted
        tstMenu.Enabled = True
        If e.Error IsNot Nothing Then
            MessageBox.Show(e.Error.Message)
        ElseIf CLng(e.Result) = 0 Then
            iclsFuncionesSDK.actualizaPlaneacion(DgvEntradas, iDecimal)
            ICLSLlenacontrol.Mensaje(lblInfo, picMsg, "Movimiento guardado", 0)
            DgvEntradas.Rows.Clear()
            DgvComponente.Rows.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Opens the panel that adds a raw material outside the order's list.
    ''' </summary>
    Private Sub btnAgregar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregar.Click
        limpiaMp(True)
        PnlAgregaMp.Visible = True
        PnlAgregaMp.BringToFront()
    End Sub

    Private Sub tsbCancelarMovEnl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbCancelarMovEnl.Click
        PnlAgregaMp.Visible = False
        limpiaMp(True)
    End Sub

    Private Sub tsbCancelarDevLotes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbCancelarDevLotes.Click
        pnlDevLotes.Visible = False
    End Sub

    ''' <summary>
    ''' F3 over the active products for the material to add; its stock follows as when the code
    ''' is typed.
    ''' </summary>
    Private Sub btnMp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMp.Click
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            OdbConnection.GCampo1 = "Ccodigop01"
            OdbConnection.GCampo2 = "Cnombrep01"
            OdbConnection.GCampo3 = "Cidprodu01"
            OdbConnection.Gtabla = "Mgw10005"
            OdbConnection.GCondicion = "WHERE CSTATUSP01 = 1 AND Ccodigop01 <> '(Ninguno)' AND "
        Else
            OdbConnection.GCampo1 = "CCODIGOPRODUCTO"
            OdbConnection.GCampo2 = "CNOMBREPRODUCTO"
            OdbConnection.GCampo3 = "CIDPRODUCTO"
            OdbConnection.Gtabla = "admProductos"
            OdbConnection.GCondicion = "WHERE CSTATUSPRODUCTO = 1 AND CCODIGOPRODUCTO <> '(Ninguno)' AND "
        End If
        IClsConfiguraControl.BuscaF3(txtCodMp, 0, 0, Nothing)
        If FrmGen002_Busquedas.GCodigo <> "" Then
            txtCodMp.Text = FrmGen002_Busquedas.GCodigo
            txtCodMp_LostFocus(sender, e)
        End If
    End Sub

    Private Sub txtCodMp_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodMp.KeyUp
        If e.KeyCode = Keys.Enter Then txtCodMp_LostFocus(sender, e)
    End Sub

    Private Sub picMsg_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles picMsg.LostFocus
        ICLSLlenacontrol.Mensaje(LblInfo, picMsg, "", 0)
    End Sub

    ''' <summary>
    ''' The checkbox switches the tracking-state filter of the orders offered (see llenarTablas).
    ''' </summary>
    Private Sub chkPlanea_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPlanea.CheckedChanged
        If sIdConcep = "" Then Exit Sub
        llenarTablas()
        CmbOrdPro.Items.Clear()
        For i As Integer = 0 To dtOrdProd.Rows.Count - 1
            CmbOrdPro.Items.Add(dtOrdProd(i)(0).ToString.Trim)
        Next
    End Sub

    Private Sub TxtTipo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTipo.KeyUp
        If e.KeyCode = Keys.Enter Then buscaTipo()
    End Sub

    ''' <summary>
    ''' The movement type shows the concept chosen in the search that TxtTipo's KeyDown opens for
    ''' any letter; the key itself is not typed into it.
    ''' </summary>
    Private Sub TxtTipo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtTipo.KeyPress
        e.Handled = True
    End Sub

    Private Sub pnlDevLotes_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlDevLotes.MouseDown
        dragging = True
        posicionX = e.X
        posicionY = e.Y
    End Sub

    Private Sub pnlDevLotes_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlDevLotes.MouseMove
        If dragging = True Then
            pnlDevLotes.Location = New System.Drawing.Point(pnlDevLotes.Location.X + e.X - posicionX, pnlDevLotes.Location.Y + e.Y - posicionY)
            Me.Refresh()
        End If
    End Sub

    Private Sub pnlDevLotes_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlDevLotes.MouseUp
        dragging = False
    End Sub

    ''' <summary>
    ''' The Agregar buttons of the lot, return-lot and serial panels, shown when materials come back
    ''' (DgvComponente_KeyDown): a new row to type the lot or serial that returns.
    ''' </summary>
    Private Sub tsbAgregaCapa_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbAgregaCapa.Click
        dgvCapas.Rows.Add()
    End Sub

    Private Sub tsbAgregarDevLotes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbAgregarDevLotes.Click
        dgvDevCapas.Rows.Add()
    End Sub

    Private Sub tsbAgregarSerie_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbAgregarSerie.Click
        dgvSeries.Rows.Add()
    End Sub

    ''' <summary>
    ''' Enter in the order list moves on to the component, as Enter does in the form's numeric
    ''' boxes (CLSLlenaControl.numeros).
    ''' </summary>
    Private Sub CmbOrdPro_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CmbOrdPro.KeyPress
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' The quantity cells of the component grid (column 6, the one agregar reads) and of the lot
    ''' panels take numbers only, through the form's numeric filter.
    ''' </summary>
    Private Sub DgvComponente_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DgvComponente.EditingControlShowing, dgvCapas.EditingControlShowing, dgvDevCapas.EditingControlShowing
        RemoveHandler e.Control.KeyPress, AddressOf cantidadCelda_KeyPress
        Dim grid As DataGridView = CType(sender, DataGridView)
        Dim iColumna As Integer = grid.CurrentCell.ColumnIndex
        Dim bCantidad As Boolean
        If grid Is DgvComponente Then
            bCantidad = iColumna = 6
        ElseIf grid Is dgvCapas Then
            bCantidad = iColumna = C05.Index
        Else
            bCantidad = iColumna >= DEVUELTO.Index And iColumna <= CCANTIDAD.Index
        End If
        If bCantidad And TypeOf e.Control Is TextBox Then
            AddHandler e.Control.KeyPress, AddressOf cantidadCelda_KeyPress
        End If
    End Sub

    Private Sub cantidadCelda_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ICLSLlenacontrol.numeros(e, CType(sender, TextBox), 32767, iDecimal)
    End Sub

    ''' <summary>
    ''' The quantity typed in a lot panel is shown with the unit decimals, as FrmApt01's lot grid
    ''' does (dgvCapas_CellEndEdit there).
    ''' </summary>
    Private Sub dgvCapas_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvCapas.CellEndEdit, dgvDevCapas.CellEndEdit
        Dim grid As DataGridView = CType(sender, DataGridView)
        Dim bCantidad As Boolean
        If grid Is dgvCapas Then
            bCantidad = e.ColumnIndex = C05.Index
        Else
            bCantidad = e.ColumnIndex >= DEVUELTO.Index And e.ColumnIndex <= CCANTIDAD.Index
        End If
        If bCantidad And IsNumeric(grid.Item(e.ColumnIndex, e.RowIndex).Value) Then
            grid.Item(e.ColumnIndex, e.RowIndex).Value = FormatNumber(grid.Item(e.ColumnIndex, e.RowIndex).Value, iDecimalesUnidades, TriState.False, TriState.True, TriState.True)
        End If
    End Sub

    ''' <summary>
    ''' A date of a lot panel (fabrication and expiry of a lot, the date of a customs entry) is
    ''' taken with the panel's date picker (ponerdtpicker), as FrmGen22 takes its grid dates: a
    ''' click on the cell, or a key that would start typing in it, opens the picker there. Only the
    ''' grid that ponerdtpicker serves for the current movement opens it.
    ''' </summary>
    Private Sub dgvCapas_CellClick(ByVal sender As Object, ByVal e As EventArgs) Handles dgvCapas.CellClick, dgvCapas.CellBeginEdit, dgvDevCapas.CellClick, dgvDevCapas.CellBeginEdit
        If Not esFechaCapa(CType(sender, DataGridView)) Then Exit Sub
        If TypeOf e Is DataGridViewCellCancelEventArgs Then CType(e, DataGridViewCellCancelEventArgs).Cancel = True
        ponerdtpicker()
    End Sub

    ''' <summary>
    ''' Whether the grid's current cell is an editable date of the lot panel that ponerdtpicker
    ''' serves for this movement (the return panel for returned lots, the lot panel otherwise).
    ''' </summary>
    Private Function esFechaCapa(ByVal grid As DataGridView) As Boolean
        If grid.CurrentCell Is Nothing OrElse grid.CurrentCell.ReadOnly Then Return False
        Dim bDevolucion As Boolean = sTipoCapa = "LOTES" And sMovimiento = "Entrada"
        If (grid Is dgvDevCapas) <> bDevolucion Then Return False
        Dim iColumna As Integer = grid.CurrentCell.ColumnIndex
        If grid Is dgvDevCapas Then
            Return iColumna = CFECHAFABRICACION.Index Or iColumna = CFECHACADUCIDAD.Index
        End If
        ' C03 is the expiry date of a lot; for a customs entry it holds the customs office.
        Return iColumna = C02.Index Or (iColumna = C03.Index And sTipoCapa = "LOTES")
    End Function

    ''' <summary>
    ''' The date picked goes to the date cell under the picker in short format
    ''' (FrmGen22.ponerFecha); the picker hides when it loses the focus.
    ''' </summary>
    Private Sub ponerFechaCapa(ByVal grid As DataGridView, ByVal dtpFecha As DateTimePicker)
        Try
            If Not esFechaCapa(grid) Then Exit Sub
            grid.CurrentCell.Value = FormatDateTime(dtpFecha.Value, DateFormat.ShortDate)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub dtpFechaProd_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFechaProd.CloseUp
        ponerFechaCapa(dgvCapas, dtpFechaProd)
    End Sub

    Private Sub dtpFechaProd_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpFechaProd.KeyUp
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Escape Then
            ponerFechaCapa(dgvCapas, dtpFechaProd)
            dgvCapas.Focus()
        End If
    End Sub

    Private Sub dtpFechaProd_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFechaProd.LostFocus
        dtpFechaProd.Visible = False
        ponerFechaCapa(dgvCapas, dtpFechaProd)
    End Sub

    Private Sub dtpFechaDev_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFechaDev.CloseUp
        ponerFechaCapa(dgvDevCapas, dtpFechaDev)
    End Sub

    Private Sub dtpFechaDev_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpFechaDev.KeyUp
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Escape Then
            ponerFechaCapa(dgvDevCapas, dtpFechaDev)
            dgvDevCapas.Focus()
        End If
    End Sub

    ''' <summary>
    ''' A serial typed in a row that Agregar added starts unselected, as llenarSeries lists the
    ''' warehouse's serials ("0" and the blank mark), so that a click on the mark selects it.
    ''' </summary>
    Private Sub dgvSeries_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSeries.CellEndEdit
        If e.ColumnIndex = cSerie.Index And dgvSeries.Item(1, e.RowIndex).Value Is Nothing Then
            dgvSeries.Item(1, e.RowIndex).Value = "0"
            dgvSeries.Item(3, e.RowIndex).Value = My.Resources.nada
        End If
        totalSel()
    End Sub

    ''' <summary>
    ''' The space bar marks or unmarks the current serial, as a click on its mark does.
    ''' </summary>
    Private Sub dgvSeries_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvSeries.KeyDown
        If e.KeyCode = Keys.Space And dgvSeries.CurrentRow IsNot Nothing Then
            e.Handled = True
            dgvSeries_CellContentClick(sender, New DataGridViewCellEventArgs(3, dgvSeries.CurrentRow.Index))
        End If
    End Sub

    ''' <summary>
    ''' Aceptar of the return-lot panel, as Aceptar of the lot panel (ToolStripButton1_Click_1):
    ''' the quantities given back in the panel (CCANTIDAD) go to the movement's lot list.
    ''' </summary>
    Private Sub tsbAceptarDevLotes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbAceptarDevLotes.Click
        Try
            Dim dSuma As Double = 0
            If dgvDevCapas.RowCount = 0 Then
                MsgBox("No hay elemento que agregar", MsgBoxStyle.OkOnly)
            Else
                For iFila As Integer = 0 To dgvDevCapas.RowCount - 1
                    If IsNumeric(dgvDevCapas.Item(CCANTIDAD.Index, iFila).Value) Then dSuma += CDbl(dgvDevCapas.Item(CCANTIDAD.Index, iFila).Value)
                Next
                If dSuma = 0 Then
                    MsgBox("La cantidad no debe ser 0", MsgBoxStyle.OkOnly)
                Else
                    llenarListaCapas(dSuma)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
End Namespace
