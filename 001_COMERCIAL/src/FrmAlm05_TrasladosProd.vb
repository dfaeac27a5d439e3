' Posts production entries from FrmAlm05 and handles its concept, warehouse and component-grid
' controls. Entradas saves the entry transaction for the rows of DgvEntradas and opens the SDK
' only around documentoAltonivel. On a zero result it records the layer list, accumulates stock,
' raises raw-material entry totals through sacarMp and adjusts per-characteristic amounts. The
' concept and warehouse boxes feed shared fields such as sCodConE and idAlmacenE through one
' TextChanged handler; they are filled by the new button from the user's assumed values, or by F3
' searches that set the shared GCampo, Gtabla and GCondicion fields before calling BuscaF3.
Imports System.Runtime.InteropServices
Imports System.Data

Namespace COMERCIAL
Partial Public Class FrmAlm05
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the movement result from documentoAltonivel: 0 when the document was saved, 2061 or
    ''' 2080 when it already exists, any other value unchanged, and -1 when an exception is caught
    ''' after its message is shown.
    ''' </summary>
    Private Function Entradas() As Integer
        Try
            Dim sCodConSalidas As String
            Dim fecha As Date
            ' The entry concept code comes from sCodConE, which the TextChanged handler keeps
            ' trimmed from txtConcepEnt.
            sCodConSalidas = sCodConE
            fecha = dtpfechaMov.Value
            ' tipoMovimiento is shared with sacarMp, which acts only when it is "Entrada", and
            ' with the characteristic loop below, which uses it to choose between adding and
            ' subtracting.
            tipoMovimiento = "Entrada"
            sCodConSalidas = Trim(sCodConSalidas)
            '' ''para entrada de prod
            Dim iIdMovimiento As Long
            Dim iId As Integer


            ' The transaction is stored first, with the date as dd/MM/yyyy text. Its iddocto is
            ' then read back as the highest one in transacciodocto, so the id depends on this save
            ' being the latest row.
            iclsFuncionesSDK.guardarTransaccion(fecha.ToString("dd/MM/yyyy"), sCodConSalidas, Me.DgvEntradas, "Produccion", _
                                                3, "(Ninguno)", "", _
                                                1, 0, 0, "", 0, 1, _
                                                tipoMovimiento, "PT", 0, "")

            iId = CInt(iclsDevuelveDts.DevuelveValor("TOP 1 iddocto", "transacciodocto", "ORDER BY iddocto desc", "S").Trim)
            ' The SDK is started only for the document call. The Finally ends it even when
            ' documentoAltonivel throws, and the exception then reaches the outer Catch.
            iclsFuncionesSDK.iniciaSDK()
            Try
                iIdMovimiento = iclsFuncionesSDK.documentoAltonivel(iclsFuncionesSDK.FechaSDK(fecha), sCodConSalidas, Me.DgvEntradas, "Produccion", _
                                                                                 2, "(Ninguno)", "", _
                                                                                 1, 1, 0, "", 0, 1, _
                                                                                  iId, 1, "", 1)
            Finally
                iclsFuncionesSDK.terminaSDK()
            End Try

            If iIdMovimiento = 0 Then 'se inserto sin problemas
                ' Each pending layer is linked to its production order in tblcapamov.
                ' Concatenating with an empty string turns an order number of Nothing into text.
                If lstCapas.Count > 0 Then
                    For Each item In lstCapas
                        ConsultaParametros.Ejecuta("insert into tblcapamov(ordprod,cidcapa)values(?,?)", item.sOrdProd & "", item.iIdCapas)
                    Next
                    lstCapas.Clear()
                End If
                ' Stock totals and raw-material entries are updated only after a zero result, so a
                ' duplicate or failed document leaves them unchanged.
                iclsFuncionesSDK.AcumuladoExistencias(Me.DgvEntradas)
                sacarMp()
                ' Each entry of lstCaracteristicas is a space-separated string. Its first token is
                ' matched against column 10 of DgvEntradas to find the row's ident (column 8) and
                ' order id (column 9), and each further token is "code,quantity". For example,
                ' "A10 R,2 V,3" adds 2 and 3 to the amounts of characteristics R and V for the row
                ' whose column 10 holds A10.
                For i = 0 To lstCaracteristicas.Count - 1
                    Dim sCaracteristicas() As String = lstCaracteristicas(i).Split(CChar(" "))
                    ' If no row matches, strIdent and idOrden stay empty, and the queries below
                    ' are built with empty values.
                    Dim strIdent As String = ""
                    Dim idOrden As String = ""
                    For fila = 0 To DgvEntradas.RowCount - 1
                        If DgvEntradas(10, fila).Value = sCaracteristicas(0) Then
                            strIdent = DgvEntradas(8, fila).Value
                            idOrden = DgvEntradas(9, fila).Value
                            Exit For
                        End If
                    Next
                    For K = 1 To sCaracteristicas.Length - 1
                        Dim sCodCaracterisitica() As String = sCaracteristicas(K).Split(CChar(","))
                        Dim idProductoCaracteristica As String
                        Dim EntOUtProducto As Double

                        ' Both branches do the same read-modify-write on different table sets.
                        ' Each finds the characteristic value id by its code, then the order's
                        ' child product for that value, then the extra amount of that product's
                        ' movement tied to the planea_produccion row. It then writes that amount
                        ' back, changed by the quantity.
                        If OdbConnection.sTipoSistema = "AdminPAQ" Then
                            Dim sIdCaracterisitica As String = iclsDevuelveDts.DevuelveValor("cidvalor01", "mgw10022", "WHERE cnemocar01='" & sCodCaracterisitica(0) & "'", "S").Trim
                            idProductoCaracteristica = iclsDevuelveDts.DevuelveValor("cidprodu01", "mgw10004", "WHERE cidprodu02=" & idOrden & " and cidvalor01=" & sIdCaracterisitica, "S")

                            EntOUtProducto = CDbl(iclsDevuelveDts.DevuelveValor("cimporte03", "mgw10010", "WHERE cidprodu01=" & idProductoCaracteristica & "AND cidmovto01=(select cidmovim01 FROM planea_produccion WHERE ident=" & strIdent & ")", "S"))
                            If tipoMovimiento = "Entrada" Then
                                EntOUtProducto = EntOUtProducto + CDbl(sCodCaracterisitica(1))
                            Else
                                EntOUtProducto = EntOUtProducto - CDbl(sCodCaracterisitica(1))
                            End If
                            iclsManttoTablas.operacion("UPDATE MGW10010 SET cimporte03=" & EntOUtProducto & " WHERE cidprodu01=" & idProductoCaracteristica & "AND cidmovto01=(select cidmovim01 FROM planea_produccion WHERE ident=" & strIdent & ")")
                        Else
                            Dim sIdCaracterisitica As String = iclsDevuelveDts.DevuelveValor("CIDVALORCARACTERISTICA", "admCaracteristicasValores", "WHERE CNEMOCARACTERISTICA='" & sCodCaracterisitica(0) & "'", "S").Trim
                            idProductoCaracteristica = iclsDevuelveDts.DevuelveValor("cidproducto", "admProductosDetalles", "WHERE cidproductopadre=" & idOrden & " and cidvalorcaracteristica1=" & sIdCaracterisitica, "S")

                            EntOUtProducto = CDbl(iclsDevuelveDts.DevuelveValor("cimporteextra3", "admMovimientos", "WHERE cidproducto=" & idProductoCaracteristica & "AND cidmovtoowner=(select cidmovim01 FROM planea_produccion WHERE ident=" & strIdent & ")", "S"))
                            If tipoMovimiento = "Entrada" Then
                                EntOUtProducto = EntOUtProducto + CDbl(sCodCaracterisitica(1))
                            Else
                                EntOUtProducto = EntOUtProducto - CDbl(sCodCaracterisitica(4))
                            End If
                            iclsManttoTablas.operacion("UPDATE admMovimientos SET cimporteextra3=" & EntOUtProducto & " WHERE cidproducto=" & idProductoCaracteristica & "AND cidmovtoowner=(select cidmovim01 FROM planea_produccion WHERE ident=" & strIdent & ")")
                        End If


                    Next

                Next
                lstCapas.Clear()
                ' A successful save disables the existence-check and save buttons.
                tsbExisten.Enabled = False
                tsbGuardar.Enabled = False
            ElseIf iIdMovimiento = 2061 Or iIdMovimiento = 2080 Then 'ya existe el documento
                ' Answering yes re-enables Save so the user can repeat the operation. Answering no
                ' leaves the buttons as they are.
                If MsgBox("Deseas realizar nuevamente la operación de guardar....", MsgBoxStyle.YesNo) = vbYes Then
                    tsbGuardar.Enabled = True
                Else

                End If
            End If
            Entradas = iIdMovimiento

            ' With -1 for both sizes, the Win32 call trims the working set of the current process.
            ' It runs only when no exception occurred.
            Dim p As Process = Process.GetCurrentProcess()
            SetProcessWorkingSetSize(p.Handle, -1, -1)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Entradas = -1
        End Try
    End Function
    ''' <summary>
    ''' For each row of DgvEntradas, looks up the finished product's code, series and order in
    ''' planea_produccion by the row's ident (column 8). It then raises Ent_prod on every component
    ''' row whose padre and orden match and whose salida_act is above zero, by cantidad_u times the
    ''' finished quantity in CantAuto. Errors are shown and swallowed, so Entradas still returns its
    ''' result.
    ''' </summary>
    Private Sub sacarMp()
        Try
            For i = 0 To DgvEntradas.RowCount - 1
                If tipoMovimiento = "Entrada" Then
                    Dim clave_producto As String
                    Dim serie As String
                    Dim orden As String
                    Dim cantidad_terminado As Double
                    clave_producto = iclsDevuelveDts.DevuelveValor("codigo", "planea_produccion", "WHERE ident=" & DgvEntradas(8, i).Value, "S").Trim
                    serie = iclsDevuelveDts.DevuelveValor("serie", "planea_produccion", "WHERE ident=" & DgvEntradas(8, i).Value, "S").Trim
                    orden = iclsDevuelveDts.DevuelveValor("orden", "planea_produccion", "WHERE ident=" & DgvEntradas(8, i).Value, "S").Trim
                    cantidad_terminado = CDbl(DgvEntradas(CantAuto.Index, i).Value)
                    Dim dtMp As DataTable
                    ' A serie read as the text "NULL" is treated as 1. Serie 1 reads and updates
                    ' components in planea_produccion, and any other number uses planeaseries.
                    If serie = "NULL" Then
                        serie = "1"
                    End If
                    If CDbl(serie) = 1 Then
                        dtMp = iclsDevuelveDts.DevuelveDTS("ident,salida_act,seccion,Ent_prod,cantidad_u", "planea_produccion", "WHERE padre='" & clave_producto & "' and orden=" & orden, 0).Tables(0)
                    Else
                        dtMp = iclsDevuelveDts.DevuelveDTS("ident,salida_act,seccion,Ent_prod,cantidad_u", "planeaseries", "WHERE padre='" & clave_producto & "' and orden=" & orden, 0).Tables(0)
                    End If
                    For r = 0 To dtMp.Rows.Count - 1
                        Dim Mp_entrante As Double = 0
                        If dtMp(r).Item(1) > 0 Then
                            ' Worked example: Ent_prod 4, cantidad_u 2.5 and 3 finished units give
                            ' 4 + 2.5 × 3 = 11.5, which replaces Ent_prod.
                            Mp_entrante = CDbl(dtMp(r).Item(3)) + CDbl(dtMp(r).Item(4)) * cantidad_terminado

                            If CDbl(serie) = 1 Then
                                iclsManttoTablas.operacion("UPDATE planea_produccion SET Ent_prod =" & Mp_entrante & " WHERE Ident =" & dtMp(r).Item(0).ToString.Trim)
                            Else
                                iclsManttoTablas.operacion("UPDATE planeaseries SET ent_prod=" & Mp_entrante & "WHERE ident=" & dtMp(r).Item(0).ToString.Trim)

                            End If
                        End If
                    Next
                End If

            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Clearing the concept and warehouse boxes also recomputes the shared codes and warehouse ids
    ''' through the TextChanged handler, before the user's assumed values refill them.
    ''' </summary>
    Private Sub tsbNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNuevo.Click

        txtAlmEnt.Text = ""
        txtAlmSal.Text = ""
        txtConcepEnt.Text = ""
        txtConcepSal.Text = ""
        pgbEntradas.Value = 0
        pgbSalidas.Value = 0
        dgvComponente.Rows.Clear()
        ' The concept and warehouse assumed for the user's automatic movements, as FrmGen08 keeps
        ' them ("concept,warehouse"): 1005 for the entries, 1006 for the exits.
        For Each asumido As DataRow In ConsultaParametros.Consulta("SELECT ctipodoc, clave FROM tblconceptostk WHERE ident = ? AND ctipodoc IN (1005, 1006)", CInt(Val(FrmPrincipal.Susuario))).Rows
            ' A trailing comma is appended before splitting so a value without a comma still
            ' yields two elements. "ENT1" gives "ENT1" and an empty warehouse, while "ENT1,2"
            ' gives "ENT1" and "2".
            Dim valores() As String = (asumido(1).ToString.Trim & ",").Split(","c)
            If CInt(asumido(0)) = 1005 Then
                txtConcepEnt.Text = valores(0)
                txtAlmEnt.Text = valores(1)
            Else
                txtConcepSal.Text = valores(0)
                txtAlmSal.Text = valores(1)
            End If
        Next

        ' bChecaExis decides which step is available first: 0 enables the existence check and
        ' disables Generate, and any other value does the opposite.
        If bChecaExis = 0 Then
            tsbExisten.Enabled = True
            tsbGenera.Enabled = False
        Else
            tsbExisten.Enabled = False
            tsbGenera.Enabled = True
        End If
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        Me.Close()
        MyBase.Dispose()
    End Sub

    Private Sub FrmAlm05_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
    End Sub

    ''' <summary>
    ''' Leaves the existence panel by hiding it and re-enabling the movements group, the menu and
    ''' Generate. It then marks column 8 of each component row listed in lSustitutos, located by
    ''' iPosicion, with the tick image.
    ''' </summary>
    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click

        grbMovimientos.Enabled = True
        pnlMenu.Enabled = True
        pnlExistencias.Visible = False
        tsbGenera.Enabled = True
        If lSustitutos.Count > 0 Then
            For i = 0 To lSustitutos.Count - 1
                dgvComponente.Item(8, lSustitutos(i).iPosicion).Value = My.Resources.tick

            Next
        End If

    End Sub

    ''' <summary>
    ''' Sets the shared search fields to the concepts of document type 2 for the active table set,
    ''' then opens the F3 search. Code, description and id are copied even when GCodigo is empty,
    ''' unlike Button1_Click, which keeps the box in that case.
    ''' </summary>
    Private Sub btnConcep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConcep.Click
        Try
            If OdbConnection.sTipoSistema = "AdminPAQ" Then
                GCampo1 = "ccodigoc01"
                GCampo2 = "cnombrec01"
                GCampo3 = "cidconce01"
                Gtabla = "mgw10006"
                GCondicion = "WHERE ciddocum01=2 and "
            Else
                GCampo1 = "CCODIGOCONCEPTO"
                GCampo2 = "CNOMBRECONCEPTO"
                GCampo3 = "CIDCONCEPTODOCUMENTO"
                Gtabla = "admConceptos"
                GCondicion = "where CIDDOCUMENTODE=2 and "
            End If
            IClsConfiguraControl.BuscaF3(Me.txtCodConcep, 2, 0, Nothing)
            txtCodConcep.Text = FrmGen002_Busquedas.GCodigo
            txtDesConcep.Text = FrmGen002_Busquedas.GDescripcion
            sIdConcep = FrmGen002_Busquedas.Gidentificador
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' F3 of the boxes the designer creates each after its button: the exit concept (Button1, the
    ''' host's concepts of document type 33), the entry concept (btnComponente, type 32), the exit
    ''' warehouse (Button2) and the entry warehouse (Button3). The code chosen goes to the box.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click, btnComponente.Click, Button2.Click, Button3.Click
        Try
            Dim txtBusca As TextBox
            ' Button1 and btnComponente search concepts, and the other two buttons search
            ' warehouses. Within each pair, the first button fills the exit box.
            If sender Is Button1 Or sender Is btnComponente Then
                txtBusca = If(sender Is Button1, txtConcepSal, txtConcepEnt)
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    GCampo1 = "ccodigoc01"
                    GCampo2 = "cnombrec01"
                    GCampo3 = "cidconce01"
                    Gtabla = "mgw10006"
                    GCondicion = "WHERE ciddocum01=" & If(sender Is Button1, "33", "32") & " and "
                Else
                    GCampo1 = "CCODIGOCONCEPTO"
                    GCampo2 = "CNOMBRECONCEPTO"
                    GCampo3 = "CIDCONCEPTODOCUMENTO"
                    Gtabla = "admConceptos"
                    GCondicion = "where CIDDOCUMENTODE=" & If(sender Is Button1, "33", "32") & " and "
                End If
            Else
                txtBusca = If(sender Is Button2, txtAlmSal, txtAlmEnt)
                If OdbConnection.sTipoSistema = "AdminPAQ" Then
                    GCampo1 = "ccodigoa01"
                    GCampo2 = "cnombrea01"
                    GCampo3 = "cidalmacen"
                    Gtabla = "mgw10003"
                    GCondicion = "WHERE cidalmacen>0 and "
                Else
                    GCampo1 = "CCODIGOALMACEN"
                    GCampo2 = "CNOMBREALMACEN"
                    GCampo3 = "CIDALMACEN"
                    Gtabla = "admAlmacenes"
                    GCondicion = "where CIDALMACEN>0 and "
                End If
            End If
            IClsConfiguraControl.BuscaF3(txtBusca, 2, 0, Nothing)
            ' An empty GCodigo leaves the box unchanged.
            If FrmGen002_Busquedas.GCodigo <> "" Then txtBusca.Text = FrmGen002_Busquedas.GCodigo
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The concept and warehouse codes in the boxes (typed, chosen with F3 or assumed for the
    ''' user) are the ones Salidas and Entradas use; a warehouse also gives its id.
    ''' </summary>
    Private Sub txtConcepSal_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConcepSal.TextChanged, txtConcepEnt.TextChanged, txtAlmSal.TextChanged, txtAlmEnt.TextChanged
        ' All four codes are refreshed on any change, so each always matches its box. Only a
        ' warehouse box triggers the id lookup, and a code with no matching row gives id 0.
        sCodConS = txtConcepSal.Text.Trim
        sCodConE = txtConcepEnt.Text.Trim
        sCodAlmS = txtAlmSal.Text.Trim
        sCodAlmE = txtAlmEnt.Text.Trim
        If sender Is txtAlmSal Or sender Is txtAlmEnt Then
            Dim sSql As String = If(OdbConnection.sTipoSistema = "AdminPAQ", "SELECT cidalmacen FROM mgw10003 WHERE ccodigoa01 = ?", "SELECT CIDALMACEN FROM admAlmacenes WHERE CCODIGOALMACEN = ?")
            Dim dtAlmacen As DataTable = ConsultaParametros.Consulta(sSql, CType(sender, TextBox).Text.Trim)
            Dim iAlmacen As Integer = If(dtAlmacen.Rows.Count > 0, CInt(dtAlmacen(0)(0)), 0)
            If sender Is txtAlmSal Then idAlmacenS = iAlmacen Else idAlmacenE = iAlmacen
        End If
    End Sub

    Private Sub CmbOrdPro_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbOrdPro.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Clicking the selection column toggles the row only when column 6 is nonzero, since zero
    ''' means the component is fully consumed. Column 5 holds the selected flag as "1" or "0", and
    ''' the image shows a tick or a cross.
    ''' </summary>
    Private Sub dgvComponente_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvComponente.CellContentClick
        If e.ColumnIndex = cSelecMov.Index Then
            If dgvComponente.Item(6, e.RowIndex).Value = 0 Then
                MsgBox("No se puede realizar el movimiento, este componente ya fue consumido en su totalidad", MsgBoxStyle.Information)
            Else
                If dgvComponente.Item(5, e.RowIndex).Value = 0 Then
                    dgvComponente.Item(cSelecMov.Index, e.RowIndex).Value = My.Resources.tick
                    dgvComponente.Item(5, e.RowIndex).Value = "1"
                Else
                    dgvComponente.Item(cSelecMov.Index, e.RowIndex).Value = My.Resources.cross
                    dgvComponente.Item(5, e.RowIndex).Value = "0"

                End If
            End If

        End If

    End Sub
    ''' <summary>
    ''' Limits typing in column 8 to digits, Backspace and the period; other columns are not
    ''' filtered. A second period is still accepted.
    ''' </summary>
    Private Sub Valid(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        Dim caracter As Char = e.KeyChar
        If dgvComponente.CurrentCell.ColumnIndex = 8 Then
            If Char.IsDigit(caracter) = True Or caracter = ControlChars.Back Or caracter = "." Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        End If
    End Sub
    Private Sub dgvComponente_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvComponente.EditingControlShowing

        ' Removing the handler before adding it leaves exactly one Valid handler on the reused
        ' editing control each time editing starts.
        RemoveHandler e.Control.KeyPress, AddressOf Valid
        AddHandler e.Control.KeyPress, AddressOf Valid
    End Sub

    ''' <summary>
    ''' Committing as soon as the cell is dirty pushes each change into the cell value right away,
    ''' instead of waiting until the user leaves the cell.
    ''' </summary>
    Private Sub dgvComponente_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dgvComponente.CurrentCellDirtyStateChanged
        If dgvComponente.IsCurrentCellDirty Then
            dgvComponente.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If

    End Sub

    ''' <summary>
    ''' After column 8 is edited, a cSolic above cReque shows a message and is replaced by cReque;
    ''' for example, 12 against 10 becomes 10. Otherwise column 8 is reformatted to
    ''' iDecimalesUnidades decimals. The check reads cSolic by name, while the formatting writes
    ''' column 8 by index.
    ''' </summary>
    Private Sub dgvComponente_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvComponente.CellEndEdit
        If dgvComponente.CurrentCell.ColumnIndex = 8 Then
            If CDbl(dgvComponente.Item(cReque.Index, dgvComponente.CurrentRow.Index).Value) < CDbl(dgvComponente.Item(cSolic.Index, dgvComponente.CurrentRow.Index).Value) Then
                MsgBox("El valor solicitado es mayor a lo requerido", vbDefaultButton2)
                dgvComponente.Item(cSolic.Index, dgvComponente.CurrentRow.Index).Value = (dgvComponente.Item(cReque.Index, dgvComponente.CurrentRow.Index).Value)
            Else
                dgvComponente.Item(8, dgvComponente.CurrentRow.Index).Value = FormatNumber(dgvComponente.Item(8, dgvComponente.CurrentRow.Index).Value, _
                                                                                                 iDecimalesUnidades)
            End If
        End If
    End Sub


End Class
End Namespace
