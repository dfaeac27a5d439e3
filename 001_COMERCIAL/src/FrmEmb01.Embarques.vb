' Drives the shipping sheet: it looks up clients and products typed or searched into the capture
' boxes, reserves and hands back shipping folios, loads a saved shipment for update, changes its
' status, deletes it while putting its stock back, and prints it. The operacion field ("nuevo" or
' "actualizar") decides whether a folio is reserved by damefolio or kept, and cancelaFolio returns
' a reserved one when a saved shipment replaces a new sheet. After the background load fills
' dtEmbarque, the completion handler folds it into one row per document on dgvDocumento.
' cargaEmbarque writes the dgvEmbarques cells in a fixed order that tstElimina reads by index, and
' totalReg marks how many of those rows are stored lines. Errors go to LblInfo and picMsg and stay
' until picMsg loses focus.
Imports System.Data.SqlClient
Imports Comercial.Textiles
Imports System.ComponentModel
Imports System.Globalization

Namespace COMERCIAL
Partial Public Class FrmEmb01
    Inherits System.Windows.Forms.Form

    Private Sub txtCliente_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCliente.LostFocus
        Dim dtCliente As DataTable

        If txtCliente.Text <> "" Then
            Dim codigoCliente As Long
            ' The code must parse as a whole number in invariant culture before it goes into the
            ' query, so text such as "12a" or a decimal fails with the same message as an unknown
            ' code. An empty box skips the check and leaves idCliente and txtDesCli as they were.
            If Not Long.TryParse(txtCliente.Text.Trim, NumberStyles.Integer, CultureInfo.InvariantCulture, codigoCliente) OrElse IClsDevuelveDts.DevuelveBand("Ccodigoc01", "mgw10002", "WHERE Ccodigoc01 = " & codigoCliente.ToString(CultureInfo.InvariantCulture)) = 0 Then
                IClsLlenaControl.Mensaje(LblInfo, picMsg, "El código de cliente no existe", MENSAJE_ERROR)
                ' Focus goes to picMsg so the message stays on screen; picMsg_LostFocus clears it
                ' when the user moves on.
                picMsg.Focus()
            Else
                dtCliente = IClsDevuelveDts.DevuelveDTS("Cidclien01,Crazonso01", "mgw10002", "WHERE Ccodigoc01 = " & codigoCliente.ToString(CultureInfo.InvariantCulture), 0).Tables(0)
                ' Only the first matching row is read; idCliente keeps the internal client id
                ' while the box keeps the code the user typed.
                idCliente = Trim(dtCliente(0).Item("Cidclien01").ToString)
                txtDesCli.Text = Trim(dtCliente(0).Item("Crazonso01").ToString)
            End If
        End If
    End Sub

    Private Sub txtProducto_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtProducto.KeyUp
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            ' Moving focus to the button raises txtProducto's LostFocus first, so a typed code is
            ' checked and loaded before the search window opens.
            btnBuscar2.Focus()
            buscaProducto()
        End If
    End Sub

    Private Sub txtProducto_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProducto.LostFocus
        Try
            Dim dtProducto As DataTable

            If txtProducto.Text <> "" Then
                ' Single quotes are doubled so the typed code stays inside the SQL string literal.
                If IClsDevuelveDts.DevuelveBand("Ccodigop01", "mgw10005", "WHERE Ccodigop01 = '" & txtProducto.Text.Replace("'", "''") & "'") = 0 Then
                    IClsLlenaControl.Mensaje(LblInfo, picMsg, "El código de cliente no existe", MENSAJE_ERROR)
                    picMsg.Focus()
                Else
                    dtProducto = IClsDevuelveDts.DevuelveDTS("Cidprodu01,Cnombrep01", "mgw10005", "WHERE Ccodigop01 = '" & txtProducto.Text.Replace("'", "''") & "'", 0).Tables(0)
                    txtDesProd.Text = Trim(dtProducto(0).Item("Cnombrep01").ToString)
                    idProducto = Trim(dtProducto(0).Item("Cidprodu01").ToString)
                    ' detalle is called after idProducto has been set from the same row, with the
                    ' trimmed code.
                    detalle(Trim(txtProducto.Text), 0, idProducto)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbCEmb.SelectedIndexChanged
        ' The tab index is kept in banderaAgregar, and every tab change empties the capture boxes
        ' and grids.
        banderaAgregar = TbCEmb.SelectedIndex
        limpia()
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' Runs on the worker thread; the controls are filled in RunWorkerCompleted, after
        ' LlenarTablas returns.
        LlenarTablas()
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted

        Try
            ' A sheet being updated keeps its folio; any other state reserves a new one, whose
            ' number is then copied to nuevoFolio.
            If operacion <> "actualizar" Then
                damefolio()
            End If

            nuevoFolio = txtFolio.Text

            ' DevuelveValor gives the text "NULL" when there is nothing to read, so the combo is
            ' bound just when tblconceptostk has an Ident value.
            If IClsDevuelveDts.DevuelveValor("Ident", "tblconceptostk", "", "S").Trim <> "NULL" Then
                CmbMotivo.DataSource = IClsDevuelveDts.DevuelveDTS("Ident,Descrip", "tblconceptostk", "WHERE clave = 'V' AND Ctipodoc = 40", 0).Tables(0)
            End If

            ' Grouping on the seven header columns folds the line rows of dtEmbarque into one row
            ' per distinct document, so a document with five lines appears once in dgvDocumento.
            Dim vcliente = From Embarques In dtEmbarque
                           Group By Cfolio = Embarques.Item("CFOLIO"),
                                    CRAZONSO01P = Embarques.Item("CRAZONSO01"),
                                    Ciddocum01P = Embarques.Item("Ciddocum01"),
                                    Ctextoex01P = Embarques.Item("Ctextoex01"),
                                    Cidclien01P = Embarques.Item("Cidclien01"),
                                    tipodoctoP = Embarques.Item("tipodocto"),
                                    cseriedo01P = Embarques.Item("cseriedo01")
                           Into gCfolio = Group
                           Select Cfolio,
                                  CRAZONSO01 = CRAZONSO01P,
                                  CIDDOCUM01 = Ciddocum01P,
                                  CTEXTOEX01 = Ctextoex01P,
                                  Cidclien01 = Cidclien01P,
                                  tipodocto = tipodoctoP,
                                  cseriedo01 = cseriedo01P

            ' ToArray runs the query once and binds a fixed list, so later changes to dtEmbarque
            ' do not show until this handler runs again.
            dgvDocumento.DataSource = vcliente.ToArray

            TrimDataGridView(dgvDocumento)

            bandera = 0
            IClsLlenaControl.Mensaje(LblInfo, picMsg, "", Principal)
            IClsLlenaControl.BloqueaControl(Me, 0)

            letra = Trim(IClsDevuelveDts.DevuelveValor("clave", "tblconceptostk", "WHERE ident =3 AND ctipodoc = 1000", "S"))

            If dgvDocumento.RowCount > 0 Then
                ' Column 0 of the current row is the grouped Cfolio; the state key comes from the
                ' seguimiento row of that folio joined to its ctipodoc 10 concept. The folio is
                ' concatenated without quotes, so it is compared as a number.
                Label23.Text = IClsDevuelveDts.DevuelveValor("E.Clave", "tblconceptostk as E INNER JOIN seguimiento as S ON E.Ident=S.Estado", "WHERE S.Cfolio =" & dgvDocumento(0, dgvDocumento.CurrentRow.Index).Value & " AND E.ctipodoc=10", "S")
            End If

            ' The date is taken from the server rather than the local clock.
            dtpEmbarques.Value = IClsLlenaControl.FechaServer()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Only capture boxes and grids are reset: txtFolio, txtEstatus, txtInstruccion, operacion and
    ''' totalReg keep their values, so callers set those themselves, as cargaEmbarque does after
    ''' calling this.
    ''' </summary>
    Private Sub limpia()
        Try
            TxtCodUni.Text = ""
            txtNomUni.Text = ""
            TxtElabora.Text = ""
            txtBusca.Text = ""
            txtCantidad.Text = ""
            txtFormaEmp.Text = ""
            txtPiezaEmp.Text = ""
            txtObserv.Text = ""
            txtCantidad.Text = ""
            txtCantidad2.Text = ""
            txtCliente.Text = ""
            txtDesCli.Text = ""
            txtProducto.Text = ""
            txtDesProd.Text = ""
            txtFormEmp2.Text = ""
            txtPzaEmp2.Text = ""
            txtObserv2.Text = ""
            chkMaquila.Checked = False

            dgvEmbarques.Rows.Clear()

            Dim dtLote As DataTable

            If dgvLote.RowCount > 0 Then
                dtLote = CType(dgvLote.DataSource, DataTable)
                ' Clone copies the columns without rows, so the lot grid keeps its layout while
                ' empty. A grid that already has no rows is left bound as it is.
                Dim ClonedDatatable As DataTable = dtLote.Clone
                dgvLote.DataSource = ClonedDatatable
            End If

            If dgvLote2.RowCount > 0 Then
                dtLote = CType(dgvLote2.DataSource, DataTable)
                Dim ClonedDatatable As DataTable = dtLote.Clone
                dgvLote2.DataSource = ClonedDatatable
            End If

            DgvDetalle.Rows.Clear()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub cancelaFolio()
        Dim foliain As Integer
        ' The counter is given back only when it still equals this sheet's folio. Example:
        ' damefolio moved it from 119 to 120 for this sheet; if it still reads 120 it goes back to
        ' 119 and the next sheet gets 120 again. If another sheet has since taken 121, the counter
        ' is left alone.
        foliain = IClsDevuelveDts.DevuelveValor("valor", "tblconfiguraciontk", "WHERE ident =19 AND ctipodoc =1000", "S")
        ' A saved sheet opened for update keeps its folio: only a new sheet's folio is handed back.
        If foliain = txtFolio.Text AndAlso operacion <> "actualizar" Then
            IClsManttoTablas.operacion("UPDATE tblconfiguraciontk SET Valor =" & txtFolio.Text - 1 & " WHERE ident =19 AND ctipodoc =1000")
        End If
    End Sub

    Private Sub TstSalir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TstSalir.Click
        ' Close runs first so the form's closing events fire; the base form is then disposed
        ' directly.
        Me.Close()
        MyBase.Dispose()
    End Sub

    Private Sub tstElimina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tstElimina.Click
        Dim folioEmbarque As Long
        ' A released sheet (status 1) or a folio box that is not a whole number cannot be deleted.
        If txtEstatus.Text = "1" OrElse Not Long.TryParse(txtFolio.Text.Trim, NumberStyles.Integer, CultureInfo.InvariantCulture, folioEmbarque) Then
            IClsLlenaControl.Mensaje(LblInfo, picMsg, "No se puede eliminar el movimiento", Principal)
            picMsg.Focus()
            Exit Sub
        End If

        If MsgBox("Realmente deseas borrar el embarque seleccionado", vbYesNo) = MsgBoxResult.Yes Then

            For k = 0 To dgvEmbarques.RowCount - 1
                ' Cells 13, 2 and 23 are the product id, lot and warehouse in the layout
                ' cargaEmbarque writes; together they pick one lot stock row.
                Dim valorExistencia As String = IClsDevuelveDts.DevuelveValor("Cunidades", "acumuladolotestk", "WHERE Cidprodu01=" & Trim(dgvEmbarques.Rows(k).Cells(13).Value) & "AND Lote='" & Trim(dgvEmbarques.Rows(k).Cells(2).Value).Replace("'", "''") & "' AND Cidalmacen=" & Trim(dgvEmbarques.Rows(k).Cells(23).Value), "S")
                Dim existencia As Double

                ' A missing stock row counts as 0, and the UPDATE below then matches no row.
                If valorExistencia <> "NULL" Then
                    existencia = CDbl(valorExistencia)
                Else
                    existencia = 0
                End If

                Dim cantidadE As Double = dgvEmbarques.Rows(k).Cells(9).Value

                ' The shipped quantity in cell 9 goes back into lot stock: with 40 units on hand
                ' and 15 on the line, the row is set to 55.
                existencia += cantidadE

                IClsManttoTablas.operacion("UPDATE acumuladolotestk SET Cunidades = " & existencia.ToString(CultureInfo.InvariantCulture) & " WHERE Cidprodu01=" & Trim(dgvEmbarques.Rows(k).Cells(13).Value) & "AND Lote='" & Trim(dgvEmbarques.Rows(k).Cells(2).Value).Replace("'", "''") & "' AND Cidalmacen=" & Trim(dgvEmbarques.Rows(k).Cells(23).Value))

                ' Cell 22 holds the partial-delivery id; a nonzero id gets the same quantity added
                ' back to its Cantidadr.
                If dgvEmbarques.Rows(k).Cells(22).Value <> 0 Then
                    Dim ingresos As Double = IClsDevuelveDts.DevuelveValor("Cantidadr", "log_entregas_parciales", "WHERE ident=" & dgvEmbarques.Rows(k).Cells(22).Value, "S")
                    Dim sumatoria As Double = ingresos + dgvEmbarques.Rows(k).Cells(9).Value

                    IClsManttoTablas.operacion("UPDATE log_entregas_parciales set Cantidadr =" & sumatoria.ToString(CultureInfo.InvariantCulture) & "WHERE ident=" & dgvEmbarques.Rows(k).Cells(22).Value)
                End If
            Next

            ' Lines are deleted before the header, after stock has been restored line by line.
            IClsManttoTablas.operacion("DELETE FROM mov_embarque WHERE folio =" & folioEmbarque.ToString(CultureInfo.InvariantCulture))
            IClsManttoTablas.operacion("DELETE FROM doc_embarque WHERE folio =" & folioEmbarque.ToString(CultureInfo.InvariantCulture))
            limpia()
            damefolio()
        End If
    End Sub

    ''' <summary>
    ''' Takes the next shipping folio from configuration row 19/1000 and keeps it there, so
    ''' cancelaFolio can hand it back when the sheet is left unsaved.
    ''' </summary>
    Private Sub damefolio()
        ' Val reads the leading digits of the stored text and gives 0 for text that does not start
        ' with a number, so an empty counter yields folio 1. Writing the value back at once
        ' reserves it: with 119 stored, this sheet gets 120 and the counter reads 120.
        Dim folio As Long = CLng(Val(IClsDevuelveDts.DevuelveValor("valor", "tblconfiguraciontk", "WHERE ident =19 AND ctipodoc =1000", "S"))) + 1
        IClsManttoTablas.operacion("UPDATE tblconfiguraciontk SET Valor =" & folio & " WHERE ident =19 AND ctipodoc =1000")
        txtFolio.Text = folio
    End Sub

    ''' <summary>
    ''' Enables the toolbar buttons in their order on the bar: Agregar, Guardar, Eliminar, Imprimir,
    ''' Actualizar, Liberar and Suspensión. Nuevo and Salir stay as they are.
    ''' </summary>
    Private Sub ActivarDesactivar(ByVal agregar As Boolean, ByVal aceptar As Boolean, ByVal elimina As Boolean, ByVal imprimir As Boolean,
                                  ByVal actualizar As Boolean, ByVal liberar As Boolean, ByVal suspencion As Boolean)
        ' Callers pass 1 and 0, which VB converts to True and False.
        tstAgregar.Enabled = agregar
        tstaceptar.Enabled = aceptar
        tstElimina.Enabled = elimina
        tstImprimir.Enabled = imprimir
        tstActualizar.Enabled = actualizar
        tstLiberar.Enabled = liberar
        tstSuspencion.Enabled = suspencion
    End Sub

    ''' <summary>
    ''' Starts a new sheet: a sheet opened for update gives way to a new folio.
    ''' </summary>
    Private Sub nuevo()
        If operacion = "actualizar" Then
            damefolio()
        End If
        ' Set after damefolio so cancelaFolio and RunWorkerCompleted treat the sheet as new from
        ' here on.
        operacion = "nuevo"
        nuevoFolio = txtFolio.Text
    End Sub

    ''' <summary>
    ''' Shows the name of the transport unit whose code is in TxtCodUni.
    ''' </summary>
    Private Sub despliega()
        If TxtCodUni.Text.Trim = "" Then
            txtNomUni.Text = ""
        Else
            ' Val turns non-numeric text into 0, and units match only with Estado 1; the text
            ' "NULL" that DevuelveValor gives for no match is blanked on the next line.
            txtNomUni.Text = IClsDevuelveDts.DevuelveValor("Nombre", "Cat_Unidades", "WHERE Estado=1 AND Unidad=" & Val(TxtCodUni.Text), "S").Trim
            If txtNomUni.Text = "NULL" Then txtNomUni.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' F3 search of the product typed in txtProducto; the chosen code is then read as on leaving the box.
    ''' </summary>
    Private Sub buscaProducto()
        Try
            ' The search window reads its table and columns from these shared OdbConnection
            ' fields, so they are set before each BuscaF3 call; AdminPAQ and the other system use
            ' different names.
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                OdbConnection.GCampo1 = "Ccodigop01"
                OdbConnection.GCampo2 = "Cnombrep01"
                OdbConnection.GCampo3 = "Cidprodu01"
                OdbConnection.Gtabla = "mgw10005"
            Else
                OdbConnection.GCampo1 = "CCODIGOPRODUCTO"
                OdbConnection.GCampo2 = "CNOMBREPRODUCTO"
                OdbConnection.GCampo3 = "CIDPRODUCTO"
                OdbConnection.Gtabla = "admProductos"
            End If
            OdbConnection.GCondicion = "WHERE "
            IClsConfiguraControl.BuscaF3(Me.txtProducto, 1, 5, Nothing)
            ' If the search leaves GCodigo empty, the box is cleared and the LostFocus handler
            ' does nothing; otherwise the chosen code is validated and loaded as if typed.
            Me.txtProducto.Text = FrmGen002_Busquedas.GCodigo
            txtProducto_LostFocus(txtProducto, EventArgs.Empty)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnBuscar2_Click(sender As Object, e As EventArgs) Handles btnBuscar2.Click
        buscaProducto()
    End Sub

    Private Sub TxtCodUni_LostFocus(sender As Object, e As EventArgs) Handles TxtCodUni.LostFocus
        despliega()
    End Sub

    Private Sub btnBuscar1_Click(sender As Object, e As EventArgs) Handles btnBuscar1.Click
        Try
            ' The client search uses the mgw10002 names whatever sTipoSistema is.
            OdbConnection.GCampo1 = "Ccodigoc01"
            OdbConnection.GCampo2 = "Crazonso01"
            OdbConnection.GCampo3 = "Cidclien01"
            OdbConnection.Gtabla = "mgw10002"
            OdbConnection.GCondicion = "WHERE "
            IClsConfiguraControl.BuscaF3(Me.txtCliente, 1, 5, Nothing)
            Me.txtCliente.Text = FrmGen002_Busquedas.GCodigo
            txtCliente_LostFocus(txtCliente, EventArgs.Empty)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub txtCliente_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtCliente.KeyUp
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            ' Unlike the product box, Enter here moves focus without opening the search, which
            ' runs the client check in LostFocus.
            btnBuscar1.Focus()
        End If
    End Sub

    Private Sub txtCantidad_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtCantidad.KeyPress, txtCantidad2.KeyPress
        ' Both quantity boxes share this key filter.
        IClsLlenaControl.numeros(e, CType(sender, TextBox), 15, iDecimal)
    End Sub

    Private Sub picMsg_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles picMsg.LostFocus
        ' Clearing the message here is why the handlers move focus to picMsg after showing an
        ' error: the text stays until focus leaves the picture.
        IClsLlenaControl.Mensaje(LblInfo, picMsg, "")
    End Sub

    Private Sub TxtCodUni_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TxtCodUni.KeyPress
        IClsLlenaControl.Enteros(e, TxtCodUni, 10)
    End Sub

    Private Sub TxtCodUni_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtCodUni.KeyUp
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            despliega()
        End If
    End Sub

    ''' <summary>
    ''' Actualizar and Ver embarques: the saved shipment picked in the F3 search comes onto the sheet
    ''' to be updated.
    ''' </summary>
    Private Sub tstActualizar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tstActualizar.Click, btnVerEmbarques.Click
        Try
            ' The folio is listed as trimmed text so it can be searched like a code; cargaEmbarque
            ' gets it back as a Long.
            OdbConnection.GCampo1 = "RTRIM(LTRIM(str(folio)))"
            OdbConnection.GCampo2 = "Elaboro"
            OdbConnection.GCampo3 = "folio"
            OdbConnection.Gtabla = "doc_embarque"
            OdbConnection.GCondicion = "WHERE "
            IClsConfiguraControl.BuscaF3(Me.txtFolio, 1, 5, Nothing)
            If FrmGen002_Busquedas.GCodigo <> "" Then
                cargaEmbarque(CLng(FrmGen002_Busquedas.GCodigo))
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the header and the shipment grid from doc_embarque and mov_embarque. The lines read are
    ''' the first totalReg rows, which Guardar leaves as they are; a folio taken for a new sheet is
    ''' handed back first.
    ''' </summary>
    Private Sub cargaEmbarque(ByVal folio As Long)
        ' Both queries pass the folio as a parameter. A folio with no header row returns before
        ' anything on the sheet changes.
        Dim dtDoc As DataTable = ConsultaParametros.Consulta("SELECT Fecha, Unidad, Elaboro, Instruccio, Estatus FROM doc_embarque WHERE folio = ?", folio)
        If dtDoc.Rows.Count = 0 Then Exit Sub
        ' LEFT JOIN keeps lines whose product no longer exists; their code column is then empty.
        Dim productos As String = "admProductos P ON M.cidprodu01 = P.CIDPRODUCTO"
        Dim codigo As String = "P.CCODIGOPRODUCTO"
        If OdbConnection.sTipoSistema = "AdminPAQ" Then
            productos = "mgw10005 P ON M.cidprodu01 = P.Cidprodu01"
            codigo = "P.Ccodigop01"
        End If
        ' Ordering by idmov gives the saved lines the same order each time, so the first totalReg
        ' grid rows are the stored ones.
        Dim dtMov As DataTable = ConsultaParametros.Consulta("SELECT M.folio, M.pedido, M.lote, M.pedidocli, M.crazonso01, " & codigo & " AS codigo, M.cnombrep01, M.formaemp, M.piezasemp, M.cantidad, M.Smaquila, M.observacio, M.idclien01, M.cidprodu01, M.movorigen, M.tipoemb, M.Partida, M.Cfechae, M.idmov, M.Identpar, M.Cidalmacen FROM mov_embarque M LEFT JOIN " & productos & " WHERE M.folio = ? ORDER BY M.idmov", folio)

        ' The folio reserved for a new sheet is handed back before operacion switches to
        ' "actualizar", since cancelaFolio does nothing once it has.
        If operacion <> "actualizar" Then cancelaFolio()
        limpia()
        operacion = "actualizar"
        txtFolio.Text = folio
        If Not IsDBNull(dtDoc(0)("Fecha")) Then dtpEmbarques.Value = CDate(dtDoc(0)("Fecha"))
        TxtCodUni.Text = Trim(Convert.ToString(dtDoc(0)("Unidad")))
        despliega()
        TxtElabora.Text = Trim(Convert.ToString(dtDoc(0)("Elaboro")))
        txtInstruccion.Text = Trim(Convert.ToString(dtDoc(0)("Instruccio")))
        txtEstatus.Text = Trim(Convert.ToString(dtDoc(0)("Estatus")))

        For Each mov As DataRow In dtMov.Rows
            ' This cell order is the layout other code reads by index: 2 lot, 9 quantity, 13
            ' product id, 22 partial-delivery id, 23 warehouse. Smaquila "1" shows as C/M and
            ' anything else as S/M; null pieces or quantity show as 0; the first ten characters of
            ' Cfechae are kept.
            dgvEmbarques.Rows.Add(mov("folio"), mov("pedido"), Trim(Convert.ToString(mov("lote"))), Trim(Convert.ToString(mov("pedidocli"))),
                                  Trim(Convert.ToString(mov("crazonso01"))), Trim(Convert.ToString(mov("codigo"))), Trim(Convert.ToString(mov("cnombrep01"))),
                                  Trim(Convert.ToString(mov("formaemp"))), FormatNumber(If(IsDBNull(mov("piezasemp")), 0, mov("piezasemp")), iDecimal),
                                  FormatNumber(If(IsDBNull(mov("cantidad")), 0, mov("cantidad")), iDecimal), If(Convert.ToString(mov("Smaquila")) = "1", "C/M", "S/M"),
                                  Convert.ToString(mov("observacio")), mov("idclien01"), mov("cidprodu01"), mov("movorigen"), mov("tipoemb"),
                                  Trim(Convert.ToString(mov("Partida"))), mov("Smaquila"), Mid(Convert.ToString(mov("Cfechae")), 1, 10), "",
                                  mov("idmov"), False, mov("Identpar"), mov("Cidalmacen"))
        Next
        ' Counts the rows that came from the database; quitaPartida refuses to remove them.
        totalReg = dgvEmbarques.RowCount

        ' Eliminar stays disabled after loading; status 1 enables Suspensión but not Liberar, and
        ' any other status the reverse.
        If txtEstatus.Text = "1" Then
            ActivarDesactivar(1, 1, 0, 1, 1, 0, 1)
        Else
            ActivarDesactivar(1, 1, 0, 1, 1, 1, 0)
        End If
    End Sub

    ''' <summary>
    ''' Liberar: the saved sheet is released (Estatus 1), the state in which the shipments are
    ''' invoiced (FrmVts07) and the sheet asks the password to be changed.
    ''' </summary>
    Private Sub tstLiberar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tstLiberar.Click
        Try
            ' CLng throws on a folio box that is not numeric, and the Catch shows the message.
            ConsultaParametros.Ejecuta("UPDATE doc_embarque SET Estatus = ? WHERE folio = ?", 1, CLng(txtFolio.Text))
            txtEstatus.Text = "1"
            ActivarDesactivar(1, 1, 0, 1, 1, 0, 1)
            IClsLlenaControl.Mensaje(LblInfo, picMsg, "El embarque fue liberado", 2)
            picMsg.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Suspensión: with the password, the released sheet leaves the released state for 2, the state
    ''' Guardar gives a released sheet changed under the password; it may be released again.
    ''' </summary>
    Private Sub tstSuspencion_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tstSuspencion.Click
        Try
            ' An empty entry is refused even when claveAcceso is empty too.
            If txtPwd.Text <> claveAcceso Or txtPwd.Text = "" Then
                MsgBox("Proporcione la contraseña correcta")
                Exit Sub
            End If
            ConsultaParametros.Ejecuta("UPDATE doc_embarque SET Estatus = ? WHERE folio = ?", 2, CLng(txtFolio.Text))
            txtEstatus.Text = "2"
            ActivarDesactivar(1, 1, 0, 1, 1, 1, 0)
            IClsLlenaControl.Mensaje(LblInfo, picMsg, "El embarque fue suspendido", 2)
            picMsg.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Enter in the access box checks the password as Agregar does: the right one shows the
    ''' "Insert. agregar" hint.
    ''' </summary>
    Private Sub txtPwd_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtPwd.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            If txtPwd.Text <> claveAcceso Or txtPwd.Text = "" Then
                MsgBox("Proporcione la contraseña correcta")
                Label22.Visible = False
            Else
                Label22.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Supr or a double click takes the line off the sheet (Label15). The lines of a saved sheet
    ''' stay, since Guardar only adds the lines after them.
    ''' </summary>
    Private Sub dgvEmbarques_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles dgvEmbarques.KeyUp
        If e.KeyCode = Keys.Delete Then quitaPartida()
    End Sub

    Private Sub dgvEmbarques_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvEmbarques.CellDoubleClick
        If e.RowIndex >= 0 Then quitaPartida()
    End Sub

    Private Sub quitaPartida()
        If dgvEmbarques.CurrentRow Is Nothing Then Exit Sub
        ' In update mode the rows below totalReg are the stored lines. Example: with three lines
        ' loaded, rows 0 to 2 are refused and a fourth row added later (index 3) can be removed. A
        ' new sheet lets any row go.
        If operacion = "actualizar" AndAlso dgvEmbarques.CurrentRow.Index < totalReg Then
            IClsLlenaControl.Mensaje(LblInfo, picMsg, "No se puede eliminar el movimiento", Principal)
            picMsg.Focus()
            Exit Sub
        End If
        dgvEmbarques.Rows.Remove(dgvEmbarques.CurrentRow)
    End Sub

    ''' <summary>
    ''' Imprimir: the sheet on screen, as saved, in the shipping report (rptEmb1) of the report window,
    ''' with the rows the shipping report of FrmConfiguraRpt gives it.
    ''' </summary>
    Private Sub ImprimirToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ImprimirToolStripMenuItem.Click
        Try
            ' The aliases give both systems the column names Ccodigop01 and ccodigoc01 that the
            ' row mapping below reads.
            Dim productos As String = "admProductos P ON M.cidprodu01 = P.CIDPRODUCTO"
            Dim clientes As String = "admClientes C ON M.idclien01 = C.CIDCLIENTEPROVEEDOR"
            Dim codigos As String = "P.CCODIGOPRODUCTO AS Ccodigop01, C.CCODIGOCLIENTE AS ccodigoc01"
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                productos = "mgw10005 P ON M.cidprodu01 = P.Cidprodu01"
                clientes = "Mgw10002 C ON M.idclien01 = C.cidclien01"
                codigos = "P.Ccodigop01, C.ccodigoc01"
            End If
            ' Every join is INNER, so a line whose unit, product or client has no match is left
            ' out of the report. Rows follow idmov, the same order as the grid.
            Dim dtHoja As DataTable = ConsultaParametros.Consulta("SELECT D.folio, D.fecha, D.elaboro, U.nombre, M.crazonso01, M.cnombrep01, M.cantidad, M.pedidocli, M.formaemp, M.lote, M.observacio, D.instruccio, M.piezasemp, " & codigos &
                " FROM doc_embarque D INNER JOIN mov_embarque M ON D.folio = M.folio INNER JOIN cat_unidades U ON D.unidad = U.unidad INNER JOIN " & productos & " INNER JOIN " & clientes &
                " WHERE D.folio = ? ORDER BY M.idmov", CLng(txtFolio.Text))

            Dim dtsReportes As New DtsReportes
            For Each fila As DataRow In dtHoja.Rows
                Dim objRow As DtsReportes.dttReportesRow = dtsReportes.dttReportes.NewdttReportesRow()
                objRow.Col1 = fila("folio").ToString
                objRow.Col2 = fila("fecha").ToString
                objRow.Col3 = fila("elaboro").ToString
                objRow.Col4 = fila("nombre").ToString
                objRow.Col5 = fila("crazonso01").ToString
                objRow.Col6 = fila("Ccodigop01").ToString
                objRow.Col7 = fila("cnombrep01").ToString
                ' Quantity and pieces are formatted with iDecimal digits after the decimal point
                ' before going into the text columns.
                objRow.Col8 = FormatNumber(fila("cantidad").ToString, iDecimal)
                objRow.Col9 = fila("pedidocli").ToString
                objRow.Col10 = fila("formaemp").ToString
                objRow.Col11 = fila("lote").ToString
                objRow.Col12 = fila("observacio").ToString
                objRow.Col13 = fila("instruccio").ToString
                objRow.Col14 = fila("ccodigoc01").ToString
                objRow.Col15 = FormatNumber(fila("piezasemp").ToString, iDecimal)
                dtsReportes.dttReportes.AdddttReportesRow(objRow)
            Next
            Dim Reporte As New FrmReportes02("rptEmb1.rdlc", "dtsReportes_dttReportes", dtsReportes.dttReportes, "DtsReportes_dttImagen", Nothing)
            Reporte.addParametros("NombreEmp", FrmPrincipal.PNomEmpresa)
            ' The report is shown again as long as activaReporte leaves bErrorRep at 1; the flag
            ' is cleared before each retry.
            Do
                IClsDevuelveDts.activaReporte(Reporte)
                If bErrorRep <> 1 Then Exit Do
                bErrorRep = 0
            Loop
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
End Namespace
