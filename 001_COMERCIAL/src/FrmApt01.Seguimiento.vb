' Handles the lot and production-tracking side of the FrmApt01 form, along with a few input
' helpers. agregar2 turns the second row of dgvCapas into a clsCapas entry in lstCapas, unlocks
' the editing controls and hands off to agregar. The tracking panel is toggled by seguimiento,
' which reads its button's text (">>" closed, "<<" open), queries planea_produccion for the chosen
' order and passes the first row to AgregarNodo to build the tree root. Each lookup uses the
' AdminPAQ tables (mgw10003, mgw10005) when sTipoSistema is "AdminPAQ" and the adm* tables
' otherwise.
Namespace COMERCIAL
Partial Public Class FrmApt01
    Inherits System.Windows.Forms.Form

#Region "Variables"

#End Region

#Region "Funciones y Procedimientos"

    ''' <summary>
    ''' Quantity, warehouse and lot come from row 1 of dgvCapas, but the manufacturing and expiry
    ''' dates come from row 0. Any exception, including a missing row, ends in a message box with
    ''' nothing added, while steps already done, such as hiding pnlMovCapas, stay done.
    ''' </summary>
    Private Sub agregar2()
        Try

            txtCant.Text = dgvCapas.Item(C05.Index, 1).Value
            pnlMovCapas.Visible = False


            grbDetalle.Enabled = True
            grbEncabezado.Enabled = True
            tstMenu.Enabled = True

            mktAlmacen.Text = dgvCapas.Item(C04.Index, 1).Value
            Dim sCapas As String
            If sTipoSistema = "AdminPAQ" Then
                ' The grid holds the warehouse name, so the code is looked up by that name. Quotes
                ' are doubled so a name containing an apostrophe stays inside the SQL literal.
                TxtAlm.Text = iclsDevuelveDts.DevuelveValor("ccodigoa01", "mgw10003", "Where cnombrea01='" & Convert.ToString(dgvCapas.Item(C04.Index, 1).Value).Replace("'", "''") & "'", "S").Trim
            Else
                TxtAlm.Text = iclsDevuelveDts.DevuelveValor("CCODIGOALMACEN", "admAlmacenes", "Where CNOMBREALMACEN='" & Convert.ToString(dgvCapas.Item(C04.Index, 1).Value).Replace("'", "''") & "'", "S").Trim
            End If
            ' Configuration flag 67 for document type 102 decides how the lot string is built.
            ' Text that is neither True/False nor numeric makes CBool throw, and the Catch reports
            ' it.
            Dim bLote As Boolean = CBool(iclsDevuelveDts.DevuelveValor("validar", "tblconfiguraciontk", "where ident=67 and ctipodoc=102", "S").Trim)
            If bLote Then
                ' sCapas always has three comma-separated parts. With lots on, C01 "L7",
                ' production lot "P1" and commercial lot "K2" give "L7,P1,K2"; with lots off, C01
                ' is repeated and the third part is empty, as in "L7,L7,".
                sCapas = dgvCapas.Item(C01.Index, 1).Value & "," & dgvCapas.Item(cLoteProd.Index, 1).Value & "," & dgvCapas.Item(cLoteComer.Index, 1).Value
            Else
                sCapas = dgvCapas.Item(C01.Index, 1).Value & "," & dgvCapas.Item(C01.Index, 1).Value & "," & ""
            End If

            lstCapas.Add(New clsCapas With {.sNumeroLote = sCapas, .sFechaFabricacion = dgvCapas.Item(C02.Index, 0).Value, .sFechaCaducidad = dgvCapas.Item(C03.Index, 0).Value, .dUnidades = dgvCapas.Item(C05.Index, 1).Value, .sCodigoP = TxtProd.Text, .sCodigoA = TxtAlm.Text, .iIdCapas = 1, .sOrdProd = CmbOrdPro.Text.Trim})
            ' The grid is cleared only after the entry is stored, so agregar runs with lstCapas
            ' already holding it.
            dgvCapas.Rows.Clear()
            agregar()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' The tracking panel of the order: planned, delivered and pending of each item. The toolbar's
    ''' "Plan. vs Prod." (planned vs produced) opens the same panel.
    ''' </summary>
    Private Sub btnSeguimiento_Click(sender As Object, e As EventArgs) Handles btnSeguimiento.Click, ToolStripButton2.Click
        ' Only fully empty text is rejected. Text of spaces passes, trims to an empty key that no
        ' order key can equal (each contains "->"), and opens an empty tree.
        If CmbOrdPro.Text <> "" Then
            seguimiento(btnSeguimiento, "General")
        Else
            MsgBox("Debes elegir una orden de producción", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' The filter applies only while iColum is 5: digits, backspace and '.' pass and every other
    ''' key is swallowed. In any other column every key passes.
    ''' </summary>
    Private Sub Valid(sender As Object, e As KeyPressEventArgs)
        Dim c As Char = e.KeyChar

        If iColum = 5 Then

            If Char.IsDigit(c) Or c = ChrW(Keys.Back) Or c = "." Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub dtpfechaMov_ValueChanged(sender As Object, e As EventArgs) Handles dtpfechaMov.ValueChanged
        ' Mirrors the picker into TxtFecha in the system short-date format.
        TxtFecha.Text = FormatDateTime(dtpfechaMov.Value, DateFormat.ShortDate)
    End Sub

    Private Sub txtCanSerie_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCanSerie.KeyPress
        iclsLlenaControl.numeros(e, txtCanSerie, 0, C05.Index)
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Closing the panel here must also reset the text to ">>", because seguimiento decides
        ' between opening and closing from that text.
        btnSeguimiento.Text = ">>"
        pnlSeguimiento.Visible = False
    End Sub

    Private Sub dgvSubProd_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvSubProd.CellContentClick
        Try
            ' The image (cSubSel) shows the selection flag (cIdSel) that ToolStripButton12 reads.
            If e.ColumnIndex = cSubSel.Index Then

                ' Any value other than "0" counts as selected, so it flips back to "0".
                If dgvSubProd.CurrentRow.Cells(cIdSel.Index).Value = "0" Then
                    dgvSubProd.CurrentRow.Cells(cSubSel.Index).Value = My.Resources.si
                    dgvSubProd.CurrentRow.Cells(cIdSel.Index).Value = "1"
                Else
                    dgvSubProd.CurrentRow.Cells(cSubSel.Index).Value = My.Resources.nada
                    dgvSubProd.CurrentRow.Cells(cIdSel.Index).Value = "0"
                End If

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub dgvCapas_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvCapas.CellEndEdit
        ' Column 5 is reformatted with iDecimalesUnidades decimals, no leading zero, negatives in
        ' parentheses and grouped thousands. With 2 decimals, 1234.5 shows as "1,234.50" and -0.5
        ' as "(.50)"; separators follow the current culture.
        If e.ColumnIndex = 5 Then
            dgvCapas.Item(e.ColumnIndex, e.RowIndex).Value = FormatNumber(dgvCapas.Item(e.ColumnIndex, e.RowIndex).Value, iDecimalesUnidades, TriState.False, TriState.True, TriState.True)
        End If
    End Sub

    Private Sub TxtTipo_MouseLeave(sender As Object, e As EventArgs) Handles TxtTipo.MouseLeave
    End Sub

    Private Sub seguimiento(ByVal btnSegui As Button, ByVal sTipo As String)

        ' The button text is the panel state: any text other than ">>" closes the panel.
        If btnSegui.Text = ">>" Then
            btnSegui.Text = "<<"
            If sTipo = "General" Then
                pnlSeguimiento.Location = New Point(290, 30)
            Else
                pnlSeguimiento.Location = New Point(10, 380)
            End If
            pnlSeguimiento.Visible = True
            TreeGridView1.Nodes.Clear()


            Dim dtDeta As DataTable
            ' "General" lists the order's top-level rows (padre='0') with cantidad as the planned
            ' amount. Any other type keeps only the row of the product in TxtProd and uses
            ' salida_act instead.
            If sTipo = "General" Then
                If sTipoSistema = "AdminPAQ" Then
                    ' The order key is str(orden)+folio+"->"+tipodoc, trimmed, plus "_"+seriedoc
                    ' when a series exists. For example, orden 5, folio "A12" and tipodoc "OP"
                    ' give "5A12->OP", or "5A12->OP_B" with series "B".
                    dtDeta = iclsDevuelveDts.DevuelveDTS("CCODIGOP01,mgw10005.CNOMBREP01,cantidad,ent_prod", "planea_produccion inner join mgw10005 on planea_produccion.idprodu01=mgw10005.CIDPRODU01", "where IIF(SERIEDOC='' or SERIEDOC=NULL,LTRIM(rtrim( str(orden)))+ RTRIM(LTRIM(folio))+'->'+RTRIM(LTRIM(tipodoc)),RTRIM(LTRIM(str(orden)))+ RTRIM(LTRIM(folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc))) = '" & CmbOrdPro.Text.Trim.Replace("'", "''") & "' and padre='0'", 0).Tables(0)
                Else
                    dtDeta = iclsDevuelveDts.DevuelveDTS("CCODIGOPRODUCTO,admProductos.CNOMBREPRODUCTO,cantidad,ent_prod", "planea_produccion inner join admProductos on planea_produccion.idprodu01=admProductos.CIDPRODUCTO", "where case when SERIEDOC='' or SERIEDOC IS NULL then LTRIM(rtrim( str(orden)))+ RTRIM(LTRIM(folio))+'->'+RTRIM(LTRIM(tipodoc)) else RTRIM(LTRIM(str(orden)))+ RTRIM(LTRIM(folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) end = '" & CmbOrdPro.Text.Trim.Replace("'", "''") & "' and padre='0'", 1).Tables(0)
                End If
            Else
                If sTipoSistema = "AdminPAQ" Then
                    dtDeta = iclsDevuelveDts.DevuelveDTS("CCODIGOP01,mgw10005.CNOMBREP01,salida_act,ent_prod", "planea_produccion inner join mgw10005 on planea_produccion.idprodu01=mgw10005.CIDPRODU01", "where IIF(SERIEDOC='' or SERIEDOC=NULL,LTRIM(rtrim( str(orden)))+ RTRIM(LTRIM(folio))+'->'+RTRIM(LTRIM(tipodoc)),RTRIM(LTRIM(str(orden)))+ RTRIM(LTRIM(folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc))) = '" & CmbOrdPro.Text.Trim.Replace("'", "''") & "' and ccodigop01='" & TxtProd.Text.Replace("'", "''") & "'", 0).Tables(0)
                Else
                    dtDeta = iclsDevuelveDts.DevuelveDTS("CCODIGOPRODUCTO,admProductos.CNOMBREPRODUCTO,salida_act,ent_prod", "planea_produccion inner join admProductos on planea_produccion.idprodu01=admProductos.CIDPRODUCTO", "where case when SERIEDOC='' or SERIEDOC IS NULL then LTRIM(rtrim( str(orden)))+ RTRIM(LTRIM(folio))+'->'+RTRIM(LTRIM(tipodoc)) else RTRIM(LTRIM(str(orden)))+ RTRIM(LTRIM(folio))+'->'+RTRIM(LTRIM(tipodoc))+'_'+RTRIM(LTRIM(seriedoc)) end = '" & CmbOrdPro.Text.Trim.Replace("'", "''") & "' and ccodigoproducto='" & TxtProd.Text.Replace("'", "''") & "'", 1).Tables(0)
                End If
            End If
            ' Only the first returned row becomes the root node. An empty result leaves the tree
            ' empty.
            If dtDeta.Rows.Count > 0 Then
                ' The root is added as type 3, with columns code, name, planned and delivered.
                AgregarNodo(3, dtDeta(0)(0), dtDeta(0)(1), dtDeta(0)(2), dtDeta(0)(3), sTipo)
            End If

        Else
            btnSegui.Text = ">>"
            pnlSeguimiento.Visible = False
        End If
    End Sub


    Private Sub AgregarNodo(ByVal iTipoSec As Integer, ByVal sCodigo As String, ByVal sDescrip As String, ByVal dConsumo As Double, ByVal dEntrega As Double, ByVal sTipo As String)
        ' Pending is planned minus delivered, formatted with parentheses and without grouping: 40
        ' planned and 100 delivered with 2 decimals gives "(60.00)", and 1500 gives "1500.00". The
        ' planned and delivered columns do group digits.
        Me.nodoP = Me.TreeGridView1.Nodes.Add(sCodigo, sDescrip, FormatNumber(dConsumo, iDecimalesUnidades, , , True), FormatNumber(dEntrega, iDecimalesUnidades, , , True), FormatNumber(dConsumo - dEntrega, iDecimalesUnidades, , True, False))

        ' The type number doubles as the node's image index.
        Me.nodoP.ImageIndex = iTipoSec
        Me.nodoP.Expand()

        Dim sPadre As String
        ' Only types below 4 look up a structure and descend. The root from seguimiento uses 3, so
        ' it always does.
        If iTipoSec < 4 Then
            If sTipoSistema = "AdminPAQ" Then
                ' Takes the codigo of the product's top-level structure row. nodoP is a form
                ' field, so each call replaces the node stored there, and the current node is
                ' passed to recursiveHijo explicitly.
                sPadre = iclsDevuelveDts.DevuelveValor("codigo", "estruc_producto EP inner join mgw10005 M05 on EP.idprodu01=M05.CIDPRODU01", "where CCODIGOP01='" & Replace(sCodigo, "'", "''") & "' and padre='0'", "S").Trim
            Else
                sPadre = iclsDevuelveDts.DevuelveValor("codigo", "estruc_producto EP inner join admProductos M05 on EP.idprodu01=M05.CIDPRODUCTO", "where CCODIGOPRODUCTO='" & Replace(sCodigo, "'", "''") & "' and padre='0'", "S").Trim
            End If

            recursiveHijo(sPadre, sCodigo, Me.nodoP, sTipo)
        End If

    End Sub

#End Region

End Class
End Namespace
